Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P12307() As String
            Get
                Return ResourceManager.GetString("P12307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12308() As String
            Get
                Return ResourceManager.GetString("P12308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12309() As String
            Get
                Return ResourceManager.GetString("P12309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1231() As String
            Get
                Return ResourceManager.GetString("P1231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12310() As String
            Get
                Return ResourceManager.GetString("P12310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12311() As String
            Get
                Return ResourceManager.GetString("P12311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12312() As String
            Get
                Return ResourceManager.GetString("P12312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12313() As String
            Get
                Return ResourceManager.GetString("P12313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12314() As String
            Get
                Return ResourceManager.GetString("P12314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12315() As String
            Get
                Return ResourceManager.GetString("P12315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12316() As String
            Get
                Return ResourceManager.GetString("P12316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12317() As String
            Get
                Return ResourceManager.GetString("P12317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12318() As String
            Get
                Return ResourceManager.GetString("P12318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12319() As String
            Get
                Return ResourceManager.GetString("P12319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1232() As String
            Get
                Return ResourceManager.GetString("P1232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12320() As String
            Get
                Return ResourceManager.GetString("P12320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12321() As String
            Get
                Return ResourceManager.GetString("P12321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12322() As String
            Get
                Return ResourceManager.GetString("P12322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12323() As String
            Get
                Return ResourceManager.GetString("P12323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12324() As String
            Get
                Return ResourceManager.GetString("P12324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12325() As String
            Get
                Return ResourceManager.GetString("P12325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12326() As String
            Get
                Return ResourceManager.GetString("P12326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12327() As String
            Get
                Return ResourceManager.GetString("P12327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12328() As String
            Get
                Return ResourceManager.GetString("P12328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12329() As String
            Get
                Return ResourceManager.GetString("P12329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1233() As String
            Get
                Return ResourceManager.GetString("P1233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12330() As String
            Get
                Return ResourceManager.GetString("P12330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12331() As String
            Get
                Return ResourceManager.GetString("P12331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12332() As String
            Get
                Return ResourceManager.GetString("P12332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12333() As String
            Get
                Return ResourceManager.GetString("P12333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12334() As String
            Get
                Return ResourceManager.GetString("P12334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12335() As String
            Get
                Return ResourceManager.GetString("P12335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12336() As String
            Get
                Return ResourceManager.GetString("P12336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12337() As String
            Get
                Return ResourceManager.GetString("P12337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12338() As String
            Get
                Return ResourceManager.GetString("P12338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12339() As String
            Get
                Return ResourceManager.GetString("P12339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1234() As String
            Get
                Return ResourceManager.GetString("P1234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12340() As String
            Get
                Return ResourceManager.GetString("P12340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12341() As String
            Get
                Return ResourceManager.GetString("P12341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12342() As String
            Get
                Return ResourceManager.GetString("P12342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12343() As String
            Get
                Return ResourceManager.GetString("P12343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12344() As String
            Get
                Return ResourceManager.GetString("P12344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12345() As String
            Get
                Return ResourceManager.GetString("P12345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12346() As String
            Get
                Return ResourceManager.GetString("P12346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12347() As String
            Get
                Return ResourceManager.GetString("P12347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12348() As String
            Get
                Return ResourceManager.GetString("P12348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12349() As String
            Get
                Return ResourceManager.GetString("P12349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1235() As String
            Get
                Return ResourceManager.GetString("P1235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12350() As String
            Get
                Return ResourceManager.GetString("P12350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12351() As String
            Get
                Return ResourceManager.GetString("P12351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12352() As String
            Get
                Return ResourceManager.GetString("P12352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12353() As String
            Get
                Return ResourceManager.GetString("P12353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12354() As String
            Get
                Return ResourceManager.GetString("P12354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12355() As String
            Get
                Return ResourceManager.GetString("P12355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12356() As String
            Get
                Return ResourceManager.GetString("P12356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12357() As String
            Get
                Return ResourceManager.GetString("P12357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12358() As String
            Get
                Return ResourceManager.GetString("P12358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12359() As String
            Get
                Return ResourceManager.GetString("P12359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1236() As String
            Get
                Return ResourceManager.GetString("P1236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12360() As String
            Get
                Return ResourceManager.GetString("P12360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12361() As String
            Get
                Return ResourceManager.GetString("P12361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12362() As String
            Get
                Return ResourceManager.GetString("P12362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12363() As String
            Get
                Return ResourceManager.GetString("P12363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12364() As String
            Get
                Return ResourceManager.GetString("P12364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12365() As String
            Get
                Return ResourceManager.GetString("P12365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12366() As String
            Get
                Return ResourceManager.GetString("P12366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12367() As String
            Get
                Return ResourceManager.GetString("P12367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12368() As String
            Get
                Return ResourceManager.GetString("P12368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12369() As String
            Get
                Return ResourceManager.GetString("P12369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1237() As String
            Get
                Return ResourceManager.GetString("P1237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12370() As String
            Get
                Return ResourceManager.GetString("P12370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12371() As String
            Get
                Return ResourceManager.GetString("P12371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12372() As String
            Get
                Return ResourceManager.GetString("P12372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12373() As String
            Get
                Return ResourceManager.GetString("P12373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12374() As String
            Get
                Return ResourceManager.GetString("P12374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12375() As String
            Get
                Return ResourceManager.GetString("P12375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12376() As String
            Get
                Return ResourceManager.GetString("P12376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12377() As String
            Get
                Return ResourceManager.GetString("P12377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12378() As String
            Get
                Return ResourceManager.GetString("P12378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12379() As String
            Get
                Return ResourceManager.GetString("P12379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1238() As String
            Get
                Return ResourceManager.GetString("P1238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12380() As String
            Get
                Return ResourceManager.GetString("P12380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12381() As String
            Get
                Return ResourceManager.GetString("P12381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12382() As String
            Get
                Return ResourceManager.GetString("P12382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12383() As String
            Get
                Return ResourceManager.GetString("P12383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12384() As String
            Get
                Return ResourceManager.GetString("P12384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12385() As String
            Get
                Return ResourceManager.GetString("P12385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12386() As String
            Get
                Return ResourceManager.GetString("P12386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12387() As String
            Get
                Return ResourceManager.GetString("P12387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12388() As String
            Get
                Return ResourceManager.GetString("P12388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12389() As String
            Get
                Return ResourceManager.GetString("P12389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1239() As String
            Get
                Return ResourceManager.GetString("P1239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12390() As String
            Get
                Return ResourceManager.GetString("P12390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12391() As String
            Get
                Return ResourceManager.GetString("P12391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12392() As String
            Get
                Return ResourceManager.GetString("P12392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12393() As String
            Get
                Return ResourceManager.GetString("P12393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12394() As String
            Get
                Return ResourceManager.GetString("P12394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12395() As String
            Get
                Return ResourceManager.GetString("P12395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12396() As String
            Get
                Return ResourceManager.GetString("P12396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12397() As String
            Get
                Return ResourceManager.GetString("P12397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12398() As String
            Get
                Return ResourceManager.GetString("P12398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12399() As String
            Get
                Return ResourceManager.GetString("P12399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P124() As String
            Get
                Return ResourceManager.GetString("P124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1240() As String
            Get
                Return ResourceManager.GetString("P1240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12400() As String
            Get
                Return ResourceManager.GetString("P12400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12401() As String
            Get
                Return ResourceManager.GetString("P12401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12402() As String
            Get
                Return ResourceManager.GetString("P12402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12403() As String
            Get
                Return ResourceManager.GetString("P12403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12404() As String
            Get
                Return ResourceManager.GetString("P12404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12405() As String
            Get
                Return ResourceManager.GetString("P12405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12406() As String
            Get
                Return ResourceManager.GetString("P12406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12407() As String
            Get
                Return ResourceManager.GetString("P12407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12408() As String
            Get
                Return ResourceManager.GetString("P12408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12409() As String
            Get
                Return ResourceManager.GetString("P12409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1241() As String
            Get
                Return ResourceManager.GetString("P1241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12410() As String
            Get
                Return ResourceManager.GetString("P12410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12411() As String
            Get
                Return ResourceManager.GetString("P12411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12412() As String
            Get
                Return ResourceManager.GetString("P12412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12413() As String
            Get
                Return ResourceManager.GetString("P12413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12414() As String
            Get
                Return ResourceManager.GetString("P12414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12415() As String
            Get
                Return ResourceManager.GetString("P12415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12416() As String
            Get
                Return ResourceManager.GetString("P12416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12417() As String
            Get
                Return ResourceManager.GetString("P12417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12418() As String
            Get
                Return ResourceManager.GetString("P12418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12419() As String
            Get
                Return ResourceManager.GetString("P12419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1242() As String
            Get
                Return ResourceManager.GetString("P1242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12420() As String
            Get
                Return ResourceManager.GetString("P12420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12421() As String
            Get
                Return ResourceManager.GetString("P12421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12422() As String
            Get
                Return ResourceManager.GetString("P12422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12423() As String
            Get
                Return ResourceManager.GetString("P12423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12424() As String
            Get
                Return ResourceManager.GetString("P12424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12425() As String
            Get
                Return ResourceManager.GetString("P12425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12426() As String
            Get
                Return ResourceManager.GetString("P12426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12427() As String
            Get
                Return ResourceManager.GetString("P12427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12428() As String
            Get
                Return ResourceManager.GetString("P12428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12429() As String
            Get
                Return ResourceManager.GetString("P12429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1243() As String
            Get
                Return ResourceManager.GetString("P1243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12430() As String
            Get
                Return ResourceManager.GetString("P12430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12431() As String
            Get
                Return ResourceManager.GetString("P12431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12432() As String
            Get
                Return ResourceManager.GetString("P12432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12433() As String
            Get
                Return ResourceManager.GetString("P12433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12434() As String
            Get
                Return ResourceManager.GetString("P12434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12435() As String
            Get
                Return ResourceManager.GetString("P12435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12436() As String
            Get
                Return ResourceManager.GetString("P12436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12437() As String
            Get
                Return ResourceManager.GetString("P12437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12438() As String
            Get
                Return ResourceManager.GetString("P12438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12439() As String
            Get
                Return ResourceManager.GetString("P12439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1244() As String
            Get
                Return ResourceManager.GetString("P1244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12440() As String
            Get
                Return ResourceManager.GetString("P12440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12441() As String
            Get
                Return ResourceManager.GetString("P12441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12442() As String
            Get
                Return ResourceManager.GetString("P12442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12443() As String
            Get
                Return ResourceManager.GetString("P12443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12444() As String
            Get
                Return ResourceManager.GetString("P12444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12445() As String
            Get
                Return ResourceManager.GetString("P12445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12446() As String
            Get
                Return ResourceManager.GetString("P12446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12447() As String
            Get
                Return ResourceManager.GetString("P12447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12448() As String
            Get
                Return ResourceManager.GetString("P12448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12449() As String
            Get
                Return ResourceManager.GetString("P12449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1245() As String
            Get
                Return ResourceManager.GetString("P1245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12450() As String
            Get
                Return ResourceManager.GetString("P12450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12451() As String
            Get
                Return ResourceManager.GetString("P12451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12452() As String
            Get
                Return ResourceManager.GetString("P12452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12453() As String
            Get
                Return ResourceManager.GetString("P12453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12454() As String
            Get
                Return ResourceManager.GetString("P12454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12455() As String
            Get
                Return ResourceManager.GetString("P12455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12456() As String
            Get
                Return ResourceManager.GetString("P12456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12457() As String
            Get
                Return ResourceManager.GetString("P12457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12458() As String
            Get
                Return ResourceManager.GetString("P12458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12459() As String
            Get
                Return ResourceManager.GetString("P12459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1246() As String
            Get
                Return ResourceManager.GetString("P1246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12460() As String
            Get
                Return ResourceManager.GetString("P12460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12461() As String
            Get
                Return ResourceManager.GetString("P12461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12462() As String
            Get
                Return ResourceManager.GetString("P12462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12463() As String
            Get
                Return ResourceManager.GetString("P12463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12464() As String
            Get
                Return ResourceManager.GetString("P12464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12465() As String
            Get
                Return ResourceManager.GetString("P12465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12466() As String
            Get
                Return ResourceManager.GetString("P12466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12467() As String
            Get
                Return ResourceManager.GetString("P12467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12468() As String
            Get
                Return ResourceManager.GetString("P12468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12469() As String
            Get
                Return ResourceManager.GetString("P12469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1247() As String
            Get
                Return ResourceManager.GetString("P1247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12470() As String
            Get
                Return ResourceManager.GetString("P12470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12471() As String
            Get
                Return ResourceManager.GetString("P12471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12472() As String
            Get
                Return ResourceManager.GetString("P12472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12473() As String
            Get
                Return ResourceManager.GetString("P12473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12474() As String
            Get
                Return ResourceManager.GetString("P12474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12475() As String
            Get
                Return ResourceManager.GetString("P12475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12476() As String
            Get
                Return ResourceManager.GetString("P12476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12477() As String
            Get
                Return ResourceManager.GetString("P12477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12478() As String
            Get
                Return ResourceManager.GetString("P12478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12479() As String
            Get
                Return ResourceManager.GetString("P12479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1248() As String
            Get
                Return ResourceManager.GetString("P1248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12480() As String
            Get
                Return ResourceManager.GetString("P12480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12481() As String
            Get
                Return ResourceManager.GetString("P12481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12482() As String
            Get
                Return ResourceManager.GetString("P12482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12483() As String
            Get
                Return ResourceManager.GetString("P12483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12484() As String
            Get
                Return ResourceManager.GetString("P12484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12485() As String
            Get
                Return ResourceManager.GetString("P12485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12486() As String
            Get
                Return ResourceManager.GetString("P12486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12487() As String
            Get
                Return ResourceManager.GetString("P12487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12488() As String
            Get
                Return ResourceManager.GetString("P12488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12489() As String
            Get
                Return ResourceManager.GetString("P12489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1249() As String
            Get
                Return ResourceManager.GetString("P1249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12490() As String
            Get
                Return ResourceManager.GetString("P12490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12491() As String
            Get
                Return ResourceManager.GetString("P12491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12492() As String
            Get
                Return ResourceManager.GetString("P12492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12493() As String
            Get
                Return ResourceManager.GetString("P12493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12494() As String
            Get
                Return ResourceManager.GetString("P12494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12495() As String
            Get
                Return ResourceManager.GetString("P12495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12496() As String
            Get
                Return ResourceManager.GetString("P12496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12497() As String
            Get
                Return ResourceManager.GetString("P12497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12498() As String
            Get
                Return ResourceManager.GetString("P12498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12499() As String
            Get
                Return ResourceManager.GetString("P12499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P125() As String
            Get
                Return ResourceManager.GetString("P125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1250() As String
            Get
                Return ResourceManager.GetString("P1250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12500() As String
            Get
                Return ResourceManager.GetString("P12500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12501() As String
            Get
                Return ResourceManager.GetString("P12501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12502() As String
            Get
                Return ResourceManager.GetString("P12502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12503() As String
            Get
                Return ResourceManager.GetString("P12503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12504() As String
            Get
                Return ResourceManager.GetString("P12504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12505() As String
            Get
                Return ResourceManager.GetString("P12505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12506() As String
            Get
                Return ResourceManager.GetString("P12506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12507() As String
            Get
                Return ResourceManager.GetString("P12507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12508() As String
            Get
                Return ResourceManager.GetString("P12508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12509() As String
            Get
                Return ResourceManager.GetString("P12509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1251() As String
            Get
                Return ResourceManager.GetString("P1251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12510() As String
            Get
                Return ResourceManager.GetString("P12510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12511() As String
            Get
                Return ResourceManager.GetString("P12511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12512() As String
            Get
                Return ResourceManager.GetString("P12512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12513() As String
            Get
                Return ResourceManager.GetString("P12513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12514() As String
            Get
                Return ResourceManager.GetString("P12514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12515() As String
            Get
                Return ResourceManager.GetString("P12515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12516() As String
            Get
                Return ResourceManager.GetString("P12516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12517() As String
            Get
                Return ResourceManager.GetString("P12517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12518() As String
            Get
                Return ResourceManager.GetString("P12518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12519() As String
            Get
                Return ResourceManager.GetString("P12519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1252() As String
            Get
                Return ResourceManager.GetString("P1252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12520() As String
            Get
                Return ResourceManager.GetString("P12520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12521() As String
            Get
                Return ResourceManager.GetString("P12521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12522() As String
            Get
                Return ResourceManager.GetString("P12522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12523() As String
            Get
                Return ResourceManager.GetString("P12523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12524() As String
            Get
                Return ResourceManager.GetString("P12524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12525() As String
            Get
                Return ResourceManager.GetString("P12525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12526() As String
            Get
                Return ResourceManager.GetString("P12526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12527() As String
            Get
                Return ResourceManager.GetString("P12527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12528() As String
            Get
                Return ResourceManager.GetString("P12528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12529() As String
            Get
                Return ResourceManager.GetString("P12529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1253() As String
            Get
                Return ResourceManager.GetString("P1253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12530() As String
            Get
                Return ResourceManager.GetString("P12530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12531() As String
            Get
                Return ResourceManager.GetString("P12531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12532() As String
            Get
                Return ResourceManager.GetString("P12532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12533() As String
            Get
                Return ResourceManager.GetString("P12533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12534() As String
            Get
                Return ResourceManager.GetString("P12534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12535() As String
            Get
                Return ResourceManager.GetString("P12535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12536() As String
            Get
                Return ResourceManager.GetString("P12536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12537() As String
            Get
                Return ResourceManager.GetString("P12537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12538() As String
            Get
                Return ResourceManager.GetString("P12538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12539() As String
            Get
                Return ResourceManager.GetString("P12539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1254() As String
            Get
                Return ResourceManager.GetString("P1254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12540() As String
            Get
                Return ResourceManager.GetString("P12540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12541() As String
            Get
                Return ResourceManager.GetString("P12541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12542() As String
            Get
                Return ResourceManager.GetString("P12542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12543() As String
            Get
                Return ResourceManager.GetString("P12543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12544() As String
            Get
                Return ResourceManager.GetString("P12544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12545() As String
            Get
                Return ResourceManager.GetString("P12545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12546() As String
            Get
                Return ResourceManager.GetString("P12546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12547() As String
            Get
                Return ResourceManager.GetString("P12547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12548() As String
            Get
                Return ResourceManager.GetString("P12548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12549() As String
            Get
                Return ResourceManager.GetString("P12549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1255() As String
            Get
                Return ResourceManager.GetString("P1255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12550() As String
            Get
                Return ResourceManager.GetString("P12550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12551() As String
            Get
                Return ResourceManager.GetString("P12551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12552() As String
            Get
                Return ResourceManager.GetString("P12552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12553() As String
            Get
                Return ResourceManager.GetString("P12553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12554() As String
            Get
                Return ResourceManager.GetString("P12554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12555() As String
            Get
                Return ResourceManager.GetString("P12555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12556() As String
            Get
                Return ResourceManager.GetString("P12556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12557() As String
            Get
                Return ResourceManager.GetString("P12557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12558() As String
            Get
                Return ResourceManager.GetString("P12558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12559() As String
            Get
                Return ResourceManager.GetString("P12559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1256() As String
            Get
                Return ResourceManager.GetString("P1256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12560() As String
            Get
                Return ResourceManager.GetString("P12560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12561() As String
            Get
                Return ResourceManager.GetString("P12561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12562() As String
            Get
                Return ResourceManager.GetString("P12562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12563() As String
            Get
                Return ResourceManager.GetString("P12563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P12564() As String
            Get
                Return ResourceManager.GetString("P12564", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
