Namespace My.Resources

    Partial Friend Class ResourceES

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

        Friend Shared ReadOnly Property P6642() As String
            Get
                Return ResourceManager.GetString("P6642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6643() As String
            Get
                Return ResourceManager.GetString("P6643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6644() As String
            Get
                Return ResourceManager.GetString("P6644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6645() As String
            Get
                Return ResourceManager.GetString("P6645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6646() As String
            Get
                Return ResourceManager.GetString("P6646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6647() As String
            Get
                Return ResourceManager.GetString("P6647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6648() As String
            Get
                Return ResourceManager.GetString("P6648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6649() As String
            Get
                Return ResourceManager.GetString("P6649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P665() As String
            Get
                Return ResourceManager.GetString("P665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6650() As String
            Get
                Return ResourceManager.GetString("P6650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6651() As String
            Get
                Return ResourceManager.GetString("P6651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6652() As String
            Get
                Return ResourceManager.GetString("P6652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6653() As String
            Get
                Return ResourceManager.GetString("P6653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6654() As String
            Get
                Return ResourceManager.GetString("P6654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6655() As String
            Get
                Return ResourceManager.GetString("P6655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6656() As String
            Get
                Return ResourceManager.GetString("P6656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6657() As String
            Get
                Return ResourceManager.GetString("P6657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6658() As String
            Get
                Return ResourceManager.GetString("P6658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6659() As String
            Get
                Return ResourceManager.GetString("P6659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P666() As String
            Get
                Return ResourceManager.GetString("P666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6660() As String
            Get
                Return ResourceManager.GetString("P6660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6661() As String
            Get
                Return ResourceManager.GetString("P6661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6662() As String
            Get
                Return ResourceManager.GetString("P6662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6663() As String
            Get
                Return ResourceManager.GetString("P6663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6664() As String
            Get
                Return ResourceManager.GetString("P6664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6665() As String
            Get
                Return ResourceManager.GetString("P6665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6666() As String
            Get
                Return ResourceManager.GetString("P6666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6667() As String
            Get
                Return ResourceManager.GetString("P6667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6668() As String
            Get
                Return ResourceManager.GetString("P6668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6669() As String
            Get
                Return ResourceManager.GetString("P6669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P667() As String
            Get
                Return ResourceManager.GetString("P667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6670() As String
            Get
                Return ResourceManager.GetString("P6670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6671() As String
            Get
                Return ResourceManager.GetString("P6671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6672() As String
            Get
                Return ResourceManager.GetString("P6672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6673() As String
            Get
                Return ResourceManager.GetString("P6673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6674() As String
            Get
                Return ResourceManager.GetString("P6674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6675() As String
            Get
                Return ResourceManager.GetString("P6675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6676() As String
            Get
                Return ResourceManager.GetString("P6676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6677() As String
            Get
                Return ResourceManager.GetString("P6677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6678() As String
            Get
                Return ResourceManager.GetString("P6678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6679() As String
            Get
                Return ResourceManager.GetString("P6679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P668() As String
            Get
                Return ResourceManager.GetString("P668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6680() As String
            Get
                Return ResourceManager.GetString("P6680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6681() As String
            Get
                Return ResourceManager.GetString("P6681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6682() As String
            Get
                Return ResourceManager.GetString("P6682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6683() As String
            Get
                Return ResourceManager.GetString("P6683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6684() As String
            Get
                Return ResourceManager.GetString("P6684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6685() As String
            Get
                Return ResourceManager.GetString("P6685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6686() As String
            Get
                Return ResourceManager.GetString("P6686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6687() As String
            Get
                Return ResourceManager.GetString("P6687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6688() As String
            Get
                Return ResourceManager.GetString("P6688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6689() As String
            Get
                Return ResourceManager.GetString("P6689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P669() As String
            Get
                Return ResourceManager.GetString("P669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6690() As String
            Get
                Return ResourceManager.GetString("P6690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6691() As String
            Get
                Return ResourceManager.GetString("P6691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6692() As String
            Get
                Return ResourceManager.GetString("P6692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6693() As String
            Get
                Return ResourceManager.GetString("P6693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6694() As String
            Get
                Return ResourceManager.GetString("P6694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6695() As String
            Get
                Return ResourceManager.GetString("P6695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6696() As String
            Get
                Return ResourceManager.GetString("P6696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6697() As String
            Get
                Return ResourceManager.GetString("P6697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6698() As String
            Get
                Return ResourceManager.GetString("P6698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6699() As String
            Get
                Return ResourceManager.GetString("P6699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P67() As String
            Get
                Return ResourceManager.GetString("P67", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P670() As String
            Get
                Return ResourceManager.GetString("P670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6700() As String
            Get
                Return ResourceManager.GetString("P6700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6701() As String
            Get
                Return ResourceManager.GetString("P6701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6702() As String
            Get
                Return ResourceManager.GetString("P6702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P6703() As String
            Get
                Return ResourceManager.GetString("P6703", resourceCulture)
            End Get
        End Property

    End Class

End Namespace
