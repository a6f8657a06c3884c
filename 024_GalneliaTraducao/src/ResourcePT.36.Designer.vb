Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P6384() As String
            Get
                Return ResourceManager.GetString("P6384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6385() As String
            Get
                Return ResourceManager.GetString("P6385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6386() As String
            Get
                Return ResourceManager.GetString("P6386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6387() As String
            Get
                Return ResourceManager.GetString("P6387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6388() As String
            Get
                Return ResourceManager.GetString("P6388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6389() As String
            Get
                Return ResourceManager.GetString("P6389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P639() As String
            Get
                Return ResourceManager.GetString("P639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6390() As String
            Get
                Return ResourceManager.GetString("P6390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6391() As String
            Get
                Return ResourceManager.GetString("P6391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6392() As String
            Get
                Return ResourceManager.GetString("P6392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6393() As String
            Get
                Return ResourceManager.GetString("P6393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6394() As String
            Get
                Return ResourceManager.GetString("P6394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6395() As String
            Get
                Return ResourceManager.GetString("P6395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6396() As String
            Get
                Return ResourceManager.GetString("P6396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6397() As String
            Get
                Return ResourceManager.GetString("P6397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6398() As String
            Get
                Return ResourceManager.GetString("P6398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6399() As String
            Get
                Return ResourceManager.GetString("P6399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P64() As String
            Get
                Return ResourceManager.GetString("P64", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P640() As String
            Get
                Return ResourceManager.GetString("P640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6400() As String
            Get
                Return ResourceManager.GetString("P6400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6401() As String
            Get
                Return ResourceManager.GetString("P6401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6402() As String
            Get
                Return ResourceManager.GetString("P6402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6403() As String
            Get
                Return ResourceManager.GetString("P6403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6404() As String
            Get
                Return ResourceManager.GetString("P6404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6405() As String
            Get
                Return ResourceManager.GetString("P6405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6406() As String
            Get
                Return ResourceManager.GetString("P6406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6407() As String
            Get
                Return ResourceManager.GetString("P6407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6408() As String
            Get
                Return ResourceManager.GetString("P6408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6409() As String
            Get
                Return ResourceManager.GetString("P6409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P641() As String
            Get
                Return ResourceManager.GetString("P641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6410() As String
            Get
                Return ResourceManager.GetString("P6410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6411() As String
            Get
                Return ResourceManager.GetString("P6411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6412() As String
            Get
                Return ResourceManager.GetString("P6412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6413() As String
            Get
                Return ResourceManager.GetString("P6413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6414() As String
            Get
                Return ResourceManager.GetString("P6414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6415() As String
            Get
                Return ResourceManager.GetString("P6415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6416() As String
            Get
                Return ResourceManager.GetString("P6416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6417() As String
            Get
                Return ResourceManager.GetString("P6417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6418() As String
            Get
                Return ResourceManager.GetString("P6418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6419() As String
            Get
                Return ResourceManager.GetString("P6419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P642() As String
            Get
                Return ResourceManager.GetString("P642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6420() As String
            Get
                Return ResourceManager.GetString("P6420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6421() As String
            Get
                Return ResourceManager.GetString("P6421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6422() As String
            Get
                Return ResourceManager.GetString("P6422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6423() As String
            Get
                Return ResourceManager.GetString("P6423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6424() As String
            Get
                Return ResourceManager.GetString("P6424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6425() As String
            Get
                Return ResourceManager.GetString("P6425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6426() As String
            Get
                Return ResourceManager.GetString("P6426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6427() As String
            Get
                Return ResourceManager.GetString("P6427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6428() As String
            Get
                Return ResourceManager.GetString("P6428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6429() As String
            Get
                Return ResourceManager.GetString("P6429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P643() As String
            Get
                Return ResourceManager.GetString("P643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6430() As String
            Get
                Return ResourceManager.GetString("P6430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6431() As String
            Get
                Return ResourceManager.GetString("P6431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6432() As String
            Get
                Return ResourceManager.GetString("P6432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6433() As String
            Get
                Return ResourceManager.GetString("P6433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6434() As String
            Get
                Return ResourceManager.GetString("P6434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6435() As String
            Get
                Return ResourceManager.GetString("P6435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6436() As String
            Get
                Return ResourceManager.GetString("P6436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6437() As String
            Get
                Return ResourceManager.GetString("P6437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6438() As String
            Get
                Return ResourceManager.GetString("P6438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6439() As String
            Get
                Return ResourceManager.GetString("P6439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P644() As String
            Get
                Return ResourceManager.GetString("P644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6440() As String
            Get
                Return ResourceManager.GetString("P6440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6441() As String
            Get
                Return ResourceManager.GetString("P6441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6442() As String
            Get
                Return ResourceManager.GetString("P6442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6443() As String
            Get
                Return ResourceManager.GetString("P6443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6444() As String
            Get
                Return ResourceManager.GetString("P6444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6445() As String
            Get
                Return ResourceManager.GetString("P6445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6446() As String
            Get
                Return ResourceManager.GetString("P6446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6447() As String
            Get
                Return ResourceManager.GetString("P6447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6448() As String
            Get
                Return ResourceManager.GetString("P6448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6449() As String
            Get
                Return ResourceManager.GetString("P6449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P645() As String
            Get
                Return ResourceManager.GetString("P645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6450() As String
            Get
                Return ResourceManager.GetString("P6450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6451() As String
            Get
                Return ResourceManager.GetString("P6451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6452() As String
            Get
                Return ResourceManager.GetString("P6452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6453() As String
            Get
                Return ResourceManager.GetString("P6453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6454() As String
            Get
                Return ResourceManager.GetString("P6454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6455() As String
            Get
                Return ResourceManager.GetString("P6455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6456() As String
            Get
                Return ResourceManager.GetString("P6456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6457() As String
            Get
                Return ResourceManager.GetString("P6457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6458() As String
            Get
                Return ResourceManager.GetString("P6458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6459() As String
            Get
                Return ResourceManager.GetString("P6459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P646() As String
            Get
                Return ResourceManager.GetString("P646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6460() As String
            Get
                Return ResourceManager.GetString("P6460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6461() As String
            Get
                Return ResourceManager.GetString("P6461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6462() As String
            Get
                Return ResourceManager.GetString("P6462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6463() As String
            Get
                Return ResourceManager.GetString("P6463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6464() As String
            Get
                Return ResourceManager.GetString("P6464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6465() As String
            Get
                Return ResourceManager.GetString("P6465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6466() As String
            Get
                Return ResourceManager.GetString("P6466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6467() As String
            Get
                Return ResourceManager.GetString("P6467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6468() As String
            Get
                Return ResourceManager.GetString("P6468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6469() As String
            Get
                Return ResourceManager.GetString("P6469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P647() As String
            Get
                Return ResourceManager.GetString("P647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6470() As String
            Get
                Return ResourceManager.GetString("P6470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6471() As String
            Get
                Return ResourceManager.GetString("P6471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6472() As String
            Get
                Return ResourceManager.GetString("P6472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6473() As String
            Get
                Return ResourceManager.GetString("P6473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6474() As String
            Get
                Return ResourceManager.GetString("P6474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6475() As String
            Get
                Return ResourceManager.GetString("P6475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6476() As String
            Get
                Return ResourceManager.GetString("P6476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6477() As String
            Get
                Return ResourceManager.GetString("P6477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6478() As String
            Get
                Return ResourceManager.GetString("P6478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6479() As String
            Get
                Return ResourceManager.GetString("P6479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P648() As String
            Get
                Return ResourceManager.GetString("P648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6480() As String
            Get
                Return ResourceManager.GetString("P6480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6481() As String
            Get
                Return ResourceManager.GetString("P6481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6482() As String
            Get
                Return ResourceManager.GetString("P6482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6483() As String
            Get
                Return ResourceManager.GetString("P6483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6484() As String
            Get
                Return ResourceManager.GetString("P6484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6485() As String
            Get
                Return ResourceManager.GetString("P6485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6486() As String
            Get
                Return ResourceManager.GetString("P6486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6487() As String
            Get
                Return ResourceManager.GetString("P6487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6488() As String
            Get
                Return ResourceManager.GetString("P6488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6489() As String
            Get
                Return ResourceManager.GetString("P6489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P649() As String
            Get
                Return ResourceManager.GetString("P649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6490() As String
            Get
                Return ResourceManager.GetString("P6490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6491() As String
            Get
                Return ResourceManager.GetString("P6491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6492() As String
            Get
                Return ResourceManager.GetString("P6492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6493() As String
            Get
                Return ResourceManager.GetString("P6493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6494() As String
            Get
                Return ResourceManager.GetString("P6494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6495() As String
            Get
                Return ResourceManager.GetString("P6495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6496() As String
            Get
                Return ResourceManager.GetString("P6496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6497() As String
            Get
                Return ResourceManager.GetString("P6497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6498() As String
            Get
                Return ResourceManager.GetString("P6498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6499() As String
            Get
                Return ResourceManager.GetString("P6499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P65() As String
            Get
                Return ResourceManager.GetString("P65", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P650() As String
            Get
                Return ResourceManager.GetString("P650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6500() As String
            Get
                Return ResourceManager.GetString("P6500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6501() As String
            Get
                Return ResourceManager.GetString("P6501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6502() As String
            Get
                Return ResourceManager.GetString("P6502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6503() As String
            Get
                Return ResourceManager.GetString("P6503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6504() As String
            Get
                Return ResourceManager.GetString("P6504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6505() As String
            Get
                Return ResourceManager.GetString("P6505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6506() As String
            Get
                Return ResourceManager.GetString("P6506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6507() As String
            Get
                Return ResourceManager.GetString("P6507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6508() As String
            Get
                Return ResourceManager.GetString("P6508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6509() As String
            Get
                Return ResourceManager.GetString("P6509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P651() As String
            Get
                Return ResourceManager.GetString("P651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6510() As String
            Get
                Return ResourceManager.GetString("P6510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6511() As String
            Get
                Return ResourceManager.GetString("P6511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6512() As String
            Get
                Return ResourceManager.GetString("P6512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6513() As String
            Get
                Return ResourceManager.GetString("P6513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6514() As String
            Get
                Return ResourceManager.GetString("P6514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6515() As String
            Get
                Return ResourceManager.GetString("P6515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6516() As String
            Get
                Return ResourceManager.GetString("P6516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6517() As String
            Get
                Return ResourceManager.GetString("P6517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6518() As String
            Get
                Return ResourceManager.GetString("P6518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6519() As String
            Get
                Return ResourceManager.GetString("P6519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P652() As String
            Get
                Return ResourceManager.GetString("P652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6520() As String
            Get
                Return ResourceManager.GetString("P6520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6521() As String
            Get
                Return ResourceManager.GetString("P6521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6522() As String
            Get
                Return ResourceManager.GetString("P6522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6523() As String
            Get
                Return ResourceManager.GetString("P6523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6524() As String
            Get
                Return ResourceManager.GetString("P6524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6525() As String
            Get
                Return ResourceManager.GetString("P6525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6526() As String
            Get
                Return ResourceManager.GetString("P6526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6527() As String
            Get
                Return ResourceManager.GetString("P6527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6528() As String
            Get
                Return ResourceManager.GetString("P6528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6529() As String
            Get
                Return ResourceManager.GetString("P6529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P653() As String
            Get
                Return ResourceManager.GetString("P653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6530() As String
            Get
                Return ResourceManager.GetString("P6530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6531() As String
            Get
                Return ResourceManager.GetString("P6531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6532() As String
            Get
                Return ResourceManager.GetString("P6532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6533() As String
            Get
                Return ResourceManager.GetString("P6533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6534() As String
            Get
                Return ResourceManager.GetString("P6534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6535() As String
            Get
                Return ResourceManager.GetString("P6535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6536() As String
            Get
                Return ResourceManager.GetString("P6536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6537() As String
            Get
                Return ResourceManager.GetString("P6537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6538() As String
            Get
                Return ResourceManager.GetString("P6538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6539() As String
            Get
                Return ResourceManager.GetString("P6539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P654() As String
            Get
                Return ResourceManager.GetString("P654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6540() As String
            Get
                Return ResourceManager.GetString("P6540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6541() As String
            Get
                Return ResourceManager.GetString("P6541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6542() As String
            Get
                Return ResourceManager.GetString("P6542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6543() As String
            Get
                Return ResourceManager.GetString("P6543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6544() As String
            Get
                Return ResourceManager.GetString("P6544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6545() As String
            Get
                Return ResourceManager.GetString("P6545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6546() As String
            Get
                Return ResourceManager.GetString("P6546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6547() As String
            Get
                Return ResourceManager.GetString("P6547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6548() As String
            Get
                Return ResourceManager.GetString("P6548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6549() As String
            Get
                Return ResourceManager.GetString("P6549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P655() As String
            Get
                Return ResourceManager.GetString("P655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6550() As String
            Get
                Return ResourceManager.GetString("P6550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6551() As String
            Get
                Return ResourceManager.GetString("P6551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6552() As String
            Get
                Return ResourceManager.GetString("P6552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6553() As String
            Get
                Return ResourceManager.GetString("P6553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6554() As String
            Get
                Return ResourceManager.GetString("P6554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6555() As String
            Get
                Return ResourceManager.GetString("P6555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6556() As String
            Get
                Return ResourceManager.GetString("P6556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6557() As String
            Get
                Return ResourceManager.GetString("P6557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6558() As String
            Get
                Return ResourceManager.GetString("P6558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6559() As String
            Get
                Return ResourceManager.GetString("P6559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P656() As String
            Get
                Return ResourceManager.GetString("P656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6560() As String
            Get
                Return ResourceManager.GetString("P6560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6561() As String
            Get
                Return ResourceManager.GetString("P6561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6562() As String
            Get
                Return ResourceManager.GetString("P6562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6563() As String
            Get
                Return ResourceManager.GetString("P6563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6564() As String
            Get
                Return ResourceManager.GetString("P6564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6565() As String
            Get
                Return ResourceManager.GetString("P6565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6566() As String
            Get
                Return ResourceManager.GetString("P6566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6567() As String
            Get
                Return ResourceManager.GetString("P6567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6568() As String
            Get
                Return ResourceManager.GetString("P6568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6569() As String
            Get
                Return ResourceManager.GetString("P6569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P657() As String
            Get
                Return ResourceManager.GetString("P657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6570() As String
            Get
                Return ResourceManager.GetString("P6570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6571() As String
            Get
                Return ResourceManager.GetString("P6571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6572() As String
            Get
                Return ResourceManager.GetString("P6572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6573() As String
            Get
                Return ResourceManager.GetString("P6573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6574() As String
            Get
                Return ResourceManager.GetString("P6574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6575() As String
            Get
                Return ResourceManager.GetString("P6575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6576() As String
            Get
                Return ResourceManager.GetString("P6576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6577() As String
            Get
                Return ResourceManager.GetString("P6577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6578() As String
            Get
                Return ResourceManager.GetString("P6578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6579() As String
            Get
                Return ResourceManager.GetString("P6579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P658() As String
            Get
                Return ResourceManager.GetString("P658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6580() As String
            Get
                Return ResourceManager.GetString("P6580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6581() As String
            Get
                Return ResourceManager.GetString("P6581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6582() As String
            Get
                Return ResourceManager.GetString("P6582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6583() As String
            Get
                Return ResourceManager.GetString("P6583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6584() As String
            Get
                Return ResourceManager.GetString("P6584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6585() As String
            Get
                Return ResourceManager.GetString("P6585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6586() As String
            Get
                Return ResourceManager.GetString("P6586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6587() As String
            Get
                Return ResourceManager.GetString("P6587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6588() As String
            Get
                Return ResourceManager.GetString("P6588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6589() As String
            Get
                Return ResourceManager.GetString("P6589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P659() As String
            Get
                Return ResourceManager.GetString("P659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6590() As String
            Get
                Return ResourceManager.GetString("P6590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6591() As String
            Get
                Return ResourceManager.GetString("P6591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6592() As String
            Get
                Return ResourceManager.GetString("P6592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6593() As String
            Get
                Return ResourceManager.GetString("P6593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6594() As String
            Get
                Return ResourceManager.GetString("P6594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6595() As String
            Get
                Return ResourceManager.GetString("P6595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6596() As String
            Get
                Return ResourceManager.GetString("P6596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6597() As String
            Get
                Return ResourceManager.GetString("P6597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6598() As String
            Get
                Return ResourceManager.GetString("P6598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6599() As String
            Get
                Return ResourceManager.GetString("P6599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P66() As String
            Get
                Return ResourceManager.GetString("P66", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P660() As String
            Get
                Return ResourceManager.GetString("P660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6600() As String
            Get
                Return ResourceManager.GetString("P6600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6601() As String
            Get
                Return ResourceManager.GetString("P6601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6602() As String
            Get
                Return ResourceManager.GetString("P6602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6603() As String
            Get
                Return ResourceManager.GetString("P6603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6604() As String
            Get
                Return ResourceManager.GetString("P6604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6605() As String
            Get
                Return ResourceManager.GetString("P6605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6606() As String
            Get
                Return ResourceManager.GetString("P6606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6607() As String
            Get
                Return ResourceManager.GetString("P6607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6608() As String
            Get
                Return ResourceManager.GetString("P6608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6609() As String
            Get
                Return ResourceManager.GetString("P6609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P661() As String
            Get
                Return ResourceManager.GetString("P661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6610() As String
            Get
                Return ResourceManager.GetString("P6610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6611() As String
            Get
                Return ResourceManager.GetString("P6611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6612() As String
            Get
                Return ResourceManager.GetString("P6612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6613() As String
            Get
                Return ResourceManager.GetString("P6613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6614() As String
            Get
                Return ResourceManager.GetString("P6614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6615() As String
            Get
                Return ResourceManager.GetString("P6615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6616() As String
            Get
                Return ResourceManager.GetString("P6616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6617() As String
            Get
                Return ResourceManager.GetString("P6617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6618() As String
            Get
                Return ResourceManager.GetString("P6618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6619() As String
            Get
                Return ResourceManager.GetString("P6619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P662() As String
            Get
                Return ResourceManager.GetString("P662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6620() As String
            Get
                Return ResourceManager.GetString("P6620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6621() As String
            Get
                Return ResourceManager.GetString("P6621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6622() As String
            Get
                Return ResourceManager.GetString("P6622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6623() As String
            Get
                Return ResourceManager.GetString("P6623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6624() As String
            Get
                Return ResourceManager.GetString("P6624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6625() As String
            Get
                Return ResourceManager.GetString("P6625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6626() As String
            Get
                Return ResourceManager.GetString("P6626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6627() As String
            Get
                Return ResourceManager.GetString("P6627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6628() As String
            Get
                Return ResourceManager.GetString("P6628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6629() As String
            Get
                Return ResourceManager.GetString("P6629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P663() As String
            Get
                Return ResourceManager.GetString("P663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6630() As String
            Get
                Return ResourceManager.GetString("P6630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6631() As String
            Get
                Return ResourceManager.GetString("P6631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6632() As String
            Get
                Return ResourceManager.GetString("P6632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6633() As String
            Get
                Return ResourceManager.GetString("P6633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6634() As String
            Get
                Return ResourceManager.GetString("P6634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6635() As String
            Get
                Return ResourceManager.GetString("P6635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6636() As String
            Get
                Return ResourceManager.GetString("P6636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6637() As String
            Get
                Return ResourceManager.GetString("P6637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6638() As String
            Get
                Return ResourceManager.GetString("P6638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6639() As String
            Get
                Return ResourceManager.GetString("P6639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P664() As String
            Get
                Return ResourceManager.GetString("P664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6640() As String
            Get
                Return ResourceManager.GetString("P6640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6641() As String
            Get
                Return ResourceManager.GetString("P6641", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
