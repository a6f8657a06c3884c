Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P13337() As String
            Get
                Return ResourceManager.GetString("P13337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13338() As String
            Get
                Return ResourceManager.GetString("P13338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13339() As String
            Get
                Return ResourceManager.GetString("P13339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1334() As String
            Get
                Return ResourceManager.GetString("P1334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13340() As String
            Get
                Return ResourceManager.GetString("P13340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13341() As String
            Get
                Return ResourceManager.GetString("P13341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13342() As String
            Get
                Return ResourceManager.GetString("P13342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13343() As String
            Get
                Return ResourceManager.GetString("P13343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13344() As String
            Get
                Return ResourceManager.GetString("P13344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13345() As String
            Get
                Return ResourceManager.GetString("P13345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13346() As String
            Get
                Return ResourceManager.GetString("P13346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13347() As String
            Get
                Return ResourceManager.GetString("P13347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13348() As String
            Get
                Return ResourceManager.GetString("P13348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13349() As String
            Get
                Return ResourceManager.GetString("P13349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1335() As String
            Get
                Return ResourceManager.GetString("P1335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13350() As String
            Get
                Return ResourceManager.GetString("P13350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13351() As String
            Get
                Return ResourceManager.GetString("P13351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13352() As String
            Get
                Return ResourceManager.GetString("P13352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13353() As String
            Get
                Return ResourceManager.GetString("P13353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13354() As String
            Get
                Return ResourceManager.GetString("P13354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13355() As String
            Get
                Return ResourceManager.GetString("P13355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13356() As String
            Get
                Return ResourceManager.GetString("P13356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13357() As String
            Get
                Return ResourceManager.GetString("P13357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13358() As String
            Get
                Return ResourceManager.GetString("P13358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13359() As String
            Get
                Return ResourceManager.GetString("P13359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1336() As String
            Get
                Return ResourceManager.GetString("P1336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13360() As String
            Get
                Return ResourceManager.GetString("P13360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13361() As String
            Get
                Return ResourceManager.GetString("P13361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13362() As String
            Get
                Return ResourceManager.GetString("P13362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13363() As String
            Get
                Return ResourceManager.GetString("P13363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13364() As String
            Get
                Return ResourceManager.GetString("P13364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13365() As String
            Get
                Return ResourceManager.GetString("P13365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13366() As String
            Get
                Return ResourceManager.GetString("P13366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13367() As String
            Get
                Return ResourceManager.GetString("P13367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13368() As String
            Get
                Return ResourceManager.GetString("P13368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13369() As String
            Get
                Return ResourceManager.GetString("P13369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1337() As String
            Get
                Return ResourceManager.GetString("P1337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13370() As String
            Get
                Return ResourceManager.GetString("P13370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13371() As String
            Get
                Return ResourceManager.GetString("P13371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13372() As String
            Get
                Return ResourceManager.GetString("P13372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13373() As String
            Get
                Return ResourceManager.GetString("P13373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13374() As String
            Get
                Return ResourceManager.GetString("P13374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13375() As String
            Get
                Return ResourceManager.GetString("P13375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13376() As String
            Get
                Return ResourceManager.GetString("P13376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13377() As String
            Get
                Return ResourceManager.GetString("P13377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13378() As String
            Get
                Return ResourceManager.GetString("P13378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13379() As String
            Get
                Return ResourceManager.GetString("P13379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1338() As String
            Get
                Return ResourceManager.GetString("P1338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13380() As String
            Get
                Return ResourceManager.GetString("P13380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13381() As String
            Get
                Return ResourceManager.GetString("P13381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13382() As String
            Get
                Return ResourceManager.GetString("P13382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13383() As String
            Get
                Return ResourceManager.GetString("P13383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13384() As String
            Get
                Return ResourceManager.GetString("P13384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13385() As String
            Get
                Return ResourceManager.GetString("P13385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13386() As String
            Get
                Return ResourceManager.GetString("P13386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13387() As String
            Get
                Return ResourceManager.GetString("P13387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13388() As String
            Get
                Return ResourceManager.GetString("P13388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13389() As String
            Get
                Return ResourceManager.GetString("P13389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1339() As String
            Get
                Return ResourceManager.GetString("P1339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13390() As String
            Get
                Return ResourceManager.GetString("P13390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13391() As String
            Get
                Return ResourceManager.GetString("P13391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13392() As String
            Get
                Return ResourceManager.GetString("P13392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13393() As String
            Get
                Return ResourceManager.GetString("P13393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13394() As String
            Get
                Return ResourceManager.GetString("P13394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13395() As String
            Get
                Return ResourceManager.GetString("P13395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13396() As String
            Get
                Return ResourceManager.GetString("P13396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13397() As String
            Get
                Return ResourceManager.GetString("P13397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13398() As String
            Get
                Return ResourceManager.GetString("P13398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13399() As String
            Get
                Return ResourceManager.GetString("P13399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P134() As String
            Get
                Return ResourceManager.GetString("P134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1340() As String
            Get
                Return ResourceManager.GetString("P1340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13400() As String
            Get
                Return ResourceManager.GetString("P13400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13401() As String
            Get
                Return ResourceManager.GetString("P13401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13402() As String
            Get
                Return ResourceManager.GetString("P13402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13403() As String
            Get
                Return ResourceManager.GetString("P13403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13404() As String
            Get
                Return ResourceManager.GetString("P13404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13405() As String
            Get
                Return ResourceManager.GetString("P13405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13406() As String
            Get
                Return ResourceManager.GetString("P13406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13407() As String
            Get
                Return ResourceManager.GetString("P13407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13408() As String
            Get
                Return ResourceManager.GetString("P13408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13409() As String
            Get
                Return ResourceManager.GetString("P13409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1341() As String
            Get
                Return ResourceManager.GetString("P1341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13410() As String
            Get
                Return ResourceManager.GetString("P13410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13411() As String
            Get
                Return ResourceManager.GetString("P13411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13412() As String
            Get
                Return ResourceManager.GetString("P13412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13413() As String
            Get
                Return ResourceManager.GetString("P13413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13414() As String
            Get
                Return ResourceManager.GetString("P13414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13415() As String
            Get
                Return ResourceManager.GetString("P13415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13416() As String
            Get
                Return ResourceManager.GetString("P13416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13417() As String
            Get
                Return ResourceManager.GetString("P13417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13418() As String
            Get
                Return ResourceManager.GetString("P13418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13419() As String
            Get
                Return ResourceManager.GetString("P13419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1342() As String
            Get
                Return ResourceManager.GetString("P1342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13420() As String
            Get
                Return ResourceManager.GetString("P13420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13421() As String
            Get
                Return ResourceManager.GetString("P13421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13422() As String
            Get
                Return ResourceManager.GetString("P13422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13423() As String
            Get
                Return ResourceManager.GetString("P13423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13424() As String
            Get
                Return ResourceManager.GetString("P13424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13425() As String
            Get
                Return ResourceManager.GetString("P13425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13426() As String
            Get
                Return ResourceManager.GetString("P13426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13427() As String
            Get
                Return ResourceManager.GetString("P13427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13428() As String
            Get
                Return ResourceManager.GetString("P13428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13429() As String
            Get
                Return ResourceManager.GetString("P13429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1343() As String
            Get
                Return ResourceManager.GetString("P1343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13430() As String
            Get
                Return ResourceManager.GetString("P13430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13431() As String
            Get
                Return ResourceManager.GetString("P13431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13432() As String
            Get
                Return ResourceManager.GetString("P13432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13433() As String
            Get
                Return ResourceManager.GetString("P13433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13434() As String
            Get
                Return ResourceManager.GetString("P13434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13435() As String
            Get
                Return ResourceManager.GetString("P13435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13436() As String
            Get
                Return ResourceManager.GetString("P13436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13437() As String
            Get
                Return ResourceManager.GetString("P13437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13438() As String
            Get
                Return ResourceManager.GetString("P13438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13439() As String
            Get
                Return ResourceManager.GetString("P13439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1344() As String
            Get
                Return ResourceManager.GetString("P1344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13440() As String
            Get
                Return ResourceManager.GetString("P13440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13441() As String
            Get
                Return ResourceManager.GetString("P13441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13442() As String
            Get
                Return ResourceManager.GetString("P13442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13443() As String
            Get
                Return ResourceManager.GetString("P13443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13444() As String
            Get
                Return ResourceManager.GetString("P13444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13445() As String
            Get
                Return ResourceManager.GetString("P13445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13446() As String
            Get
                Return ResourceManager.GetString("P13446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13447() As String
            Get
                Return ResourceManager.GetString("P13447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13448() As String
            Get
                Return ResourceManager.GetString("P13448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13449() As String
            Get
                Return ResourceManager.GetString("P13449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1345() As String
            Get
                Return ResourceManager.GetString("P1345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13450() As String
            Get
                Return ResourceManager.GetString("P13450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13451() As String
            Get
                Return ResourceManager.GetString("P13451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13452() As String
            Get
                Return ResourceManager.GetString("P13452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13453() As String
            Get
                Return ResourceManager.GetString("P13453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13454() As String
            Get
                Return ResourceManager.GetString("P13454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13455() As String
            Get
                Return ResourceManager.GetString("P13455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13456() As String
            Get
                Return ResourceManager.GetString("P13456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13457() As String
            Get
                Return ResourceManager.GetString("P13457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13458() As String
            Get
                Return ResourceManager.GetString("P13458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13459() As String
            Get
                Return ResourceManager.GetString("P13459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1346() As String
            Get
                Return ResourceManager.GetString("P1346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13460() As String
            Get
                Return ResourceManager.GetString("P13460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13461() As String
            Get
                Return ResourceManager.GetString("P13461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13462() As String
            Get
                Return ResourceManager.GetString("P13462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13463() As String
            Get
                Return ResourceManager.GetString("P13463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13464() As String
            Get
                Return ResourceManager.GetString("P13464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13465() As String
            Get
                Return ResourceManager.GetString("P13465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13466() As String
            Get
                Return ResourceManager.GetString("P13466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13467() As String
            Get
                Return ResourceManager.GetString("P13467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13468() As String
            Get
                Return ResourceManager.GetString("P13468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13469() As String
            Get
                Return ResourceManager.GetString("P13469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1347() As String
            Get
                Return ResourceManager.GetString("P1347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13470() As String
            Get
                Return ResourceManager.GetString("P13470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13471() As String
            Get
                Return ResourceManager.GetString("P13471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13472() As String
            Get
                Return ResourceManager.GetString("P13472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13473() As String
            Get
                Return ResourceManager.GetString("P13473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13474() As String
            Get
                Return ResourceManager.GetString("P13474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13475() As String
            Get
                Return ResourceManager.GetString("P13475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13476() As String
            Get
                Return ResourceManager.GetString("P13476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13477() As String
            Get
                Return ResourceManager.GetString("P13477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13478() As String
            Get
                Return ResourceManager.GetString("P13478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13479() As String
            Get
                Return ResourceManager.GetString("P13479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1348() As String
            Get
                Return ResourceManager.GetString("P1348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13480() As String
            Get
                Return ResourceManager.GetString("P13480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13481() As String
            Get
                Return ResourceManager.GetString("P13481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13482() As String
            Get
                Return ResourceManager.GetString("P13482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13483() As String
            Get
                Return ResourceManager.GetString("P13483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13484() As String
            Get
                Return ResourceManager.GetString("P13484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13485() As String
            Get
                Return ResourceManager.GetString("P13485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13486() As String
            Get
                Return ResourceManager.GetString("P13486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13487() As String
            Get
                Return ResourceManager.GetString("P13487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13488() As String
            Get
                Return ResourceManager.GetString("P13488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13489() As String
            Get
                Return ResourceManager.GetString("P13489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1349() As String
            Get
                Return ResourceManager.GetString("P1349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13490() As String
            Get
                Return ResourceManager.GetString("P13490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13491() As String
            Get
                Return ResourceManager.GetString("P13491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13492() As String
            Get
                Return ResourceManager.GetString("P13492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13493() As String
            Get
                Return ResourceManager.GetString("P13493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13494() As String
            Get
                Return ResourceManager.GetString("P13494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13495() As String
            Get
                Return ResourceManager.GetString("P13495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13496() As String
            Get
                Return ResourceManager.GetString("P13496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13497() As String
            Get
                Return ResourceManager.GetString("P13497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13498() As String
            Get
                Return ResourceManager.GetString("P13498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13499() As String
            Get
                Return ResourceManager.GetString("P13499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P135() As String
            Get
                Return ResourceManager.GetString("P135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1350() As String
            Get
                Return ResourceManager.GetString("P1350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13500() As String
            Get
                Return ResourceManager.GetString("P13500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13501() As String
            Get
                Return ResourceManager.GetString("P13501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13502() As String
            Get
                Return ResourceManager.GetString("P13502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13503() As String
            Get
                Return ResourceManager.GetString("P13503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13504() As String
            Get
                Return ResourceManager.GetString("P13504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13505() As String
            Get
                Return ResourceManager.GetString("P13505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13506() As String
            Get
                Return ResourceManager.GetString("P13506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13507() As String
            Get
                Return ResourceManager.GetString("P13507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13508() As String
            Get
                Return ResourceManager.GetString("P13508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13509() As String
            Get
                Return ResourceManager.GetString("P13509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1351() As String
            Get
                Return ResourceManager.GetString("P1351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13510() As String
            Get
                Return ResourceManager.GetString("P13510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13511() As String
            Get
                Return ResourceManager.GetString("P13511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13512() As String
            Get
                Return ResourceManager.GetString("P13512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13513() As String
            Get
                Return ResourceManager.GetString("P13513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13514() As String
            Get
                Return ResourceManager.GetString("P13514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13515() As String
            Get
                Return ResourceManager.GetString("P13515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13516() As String
            Get
                Return ResourceManager.GetString("P13516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13517() As String
            Get
                Return ResourceManager.GetString("P13517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13518() As String
            Get
                Return ResourceManager.GetString("P13518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13519() As String
            Get
                Return ResourceManager.GetString("P13519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1352() As String
            Get
                Return ResourceManager.GetString("P1352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13520() As String
            Get
                Return ResourceManager.GetString("P13520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13521() As String
            Get
                Return ResourceManager.GetString("P13521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13522() As String
            Get
                Return ResourceManager.GetString("P13522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13523() As String
            Get
                Return ResourceManager.GetString("P13523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13524() As String
            Get
                Return ResourceManager.GetString("P13524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13525() As String
            Get
                Return ResourceManager.GetString("P13525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13526() As String
            Get
                Return ResourceManager.GetString("P13526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13527() As String
            Get
                Return ResourceManager.GetString("P13527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13528() As String
            Get
                Return ResourceManager.GetString("P13528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13529() As String
            Get
                Return ResourceManager.GetString("P13529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1353() As String
            Get
                Return ResourceManager.GetString("P1353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13530() As String
            Get
                Return ResourceManager.GetString("P13530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13531() As String
            Get
                Return ResourceManager.GetString("P13531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13532() As String
            Get
                Return ResourceManager.GetString("P13532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13533() As String
            Get
                Return ResourceManager.GetString("P13533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13534() As String
            Get
                Return ResourceManager.GetString("P13534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13535() As String
            Get
                Return ResourceManager.GetString("P13535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13536() As String
            Get
                Return ResourceManager.GetString("P13536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13537() As String
            Get
                Return ResourceManager.GetString("P13537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13538() As String
            Get
                Return ResourceManager.GetString("P13538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13539() As String
            Get
                Return ResourceManager.GetString("P13539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1354() As String
            Get
                Return ResourceManager.GetString("P1354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13540() As String
            Get
                Return ResourceManager.GetString("P13540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13541() As String
            Get
                Return ResourceManager.GetString("P13541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13542() As String
            Get
                Return ResourceManager.GetString("P13542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13543() As String
            Get
                Return ResourceManager.GetString("P13543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13544() As String
            Get
                Return ResourceManager.GetString("P13544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13545() As String
            Get
                Return ResourceManager.GetString("P13545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13546() As String
            Get
                Return ResourceManager.GetString("P13546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13547() As String
            Get
                Return ResourceManager.GetString("P13547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13548() As String
            Get
                Return ResourceManager.GetString("P13548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13549() As String
            Get
                Return ResourceManager.GetString("P13549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1355() As String
            Get
                Return ResourceManager.GetString("P1355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13550() As String
            Get
                Return ResourceManager.GetString("P13550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13551() As String
            Get
                Return ResourceManager.GetString("P13551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13552() As String
            Get
                Return ResourceManager.GetString("P13552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13553() As String
            Get
                Return ResourceManager.GetString("P13553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13554() As String
            Get
                Return ResourceManager.GetString("P13554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13555() As String
            Get
                Return ResourceManager.GetString("P13555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13556() As String
            Get
                Return ResourceManager.GetString("P13556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13557() As String
            Get
                Return ResourceManager.GetString("P13557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13558() As String
            Get
                Return ResourceManager.GetString("P13558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13559() As String
            Get
                Return ResourceManager.GetString("P13559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1356() As String
            Get
                Return ResourceManager.GetString("P1356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13560() As String
            Get
                Return ResourceManager.GetString("P13560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13561() As String
            Get
                Return ResourceManager.GetString("P13561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13562() As String
            Get
                Return ResourceManager.GetString("P13562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13563() As String
            Get
                Return ResourceManager.GetString("P13563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13564() As String
            Get
                Return ResourceManager.GetString("P13564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13565() As String
            Get
                Return ResourceManager.GetString("P13565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13566() As String
            Get
                Return ResourceManager.GetString("P13566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13567() As String
            Get
                Return ResourceManager.GetString("P13567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13568() As String
            Get
                Return ResourceManager.GetString("P13568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13569() As String
            Get
                Return ResourceManager.GetString("P13569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1357() As String
            Get
                Return ResourceManager.GetString("P1357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13570() As String
            Get
                Return ResourceManager.GetString("P13570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13571() As String
            Get
                Return ResourceManager.GetString("P13571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13572() As String
            Get
                Return ResourceManager.GetString("P13572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13573() As String
            Get
                Return ResourceManager.GetString("P13573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13574() As String
            Get
                Return ResourceManager.GetString("P13574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13575() As String
            Get
                Return ResourceManager.GetString("P13575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13576() As String
            Get
                Return ResourceManager.GetString("P13576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13577() As String
            Get
                Return ResourceManager.GetString("P13577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13578() As String
            Get
                Return ResourceManager.GetString("P13578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13579() As String
            Get
                Return ResourceManager.GetString("P13579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1358() As String
            Get
                Return ResourceManager.GetString("P1358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13580() As String
            Get
                Return ResourceManager.GetString("P13580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13581() As String
            Get
                Return ResourceManager.GetString("P13581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13582() As String
            Get
                Return ResourceManager.GetString("P13582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13583() As String
            Get
                Return ResourceManager.GetString("P13583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13584() As String
            Get
                Return ResourceManager.GetString("P13584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13585() As String
            Get
                Return ResourceManager.GetString("P13585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13586() As String
            Get
                Return ResourceManager.GetString("P13586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13587() As String
            Get
                Return ResourceManager.GetString("P13587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13588() As String
            Get
                Return ResourceManager.GetString("P13588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13589() As String
            Get
                Return ResourceManager.GetString("P13589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1359() As String
            Get
                Return ResourceManager.GetString("P1359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13590() As String
            Get
                Return ResourceManager.GetString("P13590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13591() As String
            Get
                Return ResourceManager.GetString("P13591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13592() As String
            Get
                Return ResourceManager.GetString("P13592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13593() As String
            Get
                Return ResourceManager.GetString("P13593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P13594() As String
            Get
                Return ResourceManager.GetString("P13594", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
