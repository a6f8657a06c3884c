Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P5412() As String
            Get
                Return ResourceManager.GetString("P5412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5413() As String
            Get
                Return ResourceManager.GetString("P5413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5414() As String
            Get
                Return ResourceManager.GetString("P5414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5415() As String
            Get
                Return ResourceManager.GetString("P5415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5416() As String
            Get
                Return ResourceManager.GetString("P5416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5417() As String
            Get
                Return ResourceManager.GetString("P5417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5418() As String
            Get
                Return ResourceManager.GetString("P5418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5419() As String
            Get
                Return ResourceManager.GetString("P5419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P542() As String
            Get
                Return ResourceManager.GetString("P542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5420() As String
            Get
                Return ResourceManager.GetString("P5420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5421() As String
            Get
                Return ResourceManager.GetString("P5421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5422() As String
            Get
                Return ResourceManager.GetString("P5422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5423() As String
            Get
                Return ResourceManager.GetString("P5423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5424() As String
            Get
                Return ResourceManager.GetString("P5424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5425() As String
            Get
                Return ResourceManager.GetString("P5425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5426() As String
            Get
                Return ResourceManager.GetString("P5426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5427() As String
            Get
                Return ResourceManager.GetString("P5427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5428() As String
            Get
                Return ResourceManager.GetString("P5428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5429() As String
            Get
                Return ResourceManager.GetString("P5429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P543() As String
            Get
                Return ResourceManager.GetString("P543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5430() As String
            Get
                Return ResourceManager.GetString("P5430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5431() As String
            Get
                Return ResourceManager.GetString("P5431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5432() As String
            Get
                Return ResourceManager.GetString("P5432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5433() As String
            Get
                Return ResourceManager.GetString("P5433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5434() As String
            Get
                Return ResourceManager.GetString("P5434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5435() As String
            Get
                Return ResourceManager.GetString("P5435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5436() As String
            Get
                Return ResourceManager.GetString("P5436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5437() As String
            Get
                Return ResourceManager.GetString("P5437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5438() As String
            Get
                Return ResourceManager.GetString("P5438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5439() As String
            Get
                Return ResourceManager.GetString("P5439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P544() As String
            Get
                Return ResourceManager.GetString("P544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5440() As String
            Get
                Return ResourceManager.GetString("P5440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5441() As String
            Get
                Return ResourceManager.GetString("P5441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5442() As String
            Get
                Return ResourceManager.GetString("P5442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5443() As String
            Get
                Return ResourceManager.GetString("P5443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5444() As String
            Get
                Return ResourceManager.GetString("P5444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5445() As String
            Get
                Return ResourceManager.GetString("P5445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5446() As String
            Get
                Return ResourceManager.GetString("P5446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5447() As String
            Get
                Return ResourceManager.GetString("P5447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5448() As String
            Get
                Return ResourceManager.GetString("P5448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5449() As String
            Get
                Return ResourceManager.GetString("P5449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P545() As String
            Get
                Return ResourceManager.GetString("P545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5450() As String
            Get
                Return ResourceManager.GetString("P5450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5451() As String
            Get
                Return ResourceManager.GetString("P5451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5452() As String
            Get
                Return ResourceManager.GetString("P5452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5453() As String
            Get
                Return ResourceManager.GetString("P5453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5454() As String
            Get
                Return ResourceManager.GetString("P5454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5455() As String
            Get
                Return ResourceManager.GetString("P5455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5456() As String
            Get
                Return ResourceManager.GetString("P5456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5457() As String
            Get
                Return ResourceManager.GetString("P5457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5458() As String
            Get
                Return ResourceManager.GetString("P5458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5459() As String
            Get
                Return ResourceManager.GetString("P5459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P546() As String
            Get
                Return ResourceManager.GetString("P546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5460() As String
            Get
                Return ResourceManager.GetString("P5460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5461() As String
            Get
                Return ResourceManager.GetString("P5461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5462() As String
            Get
                Return ResourceManager.GetString("P5462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5463() As String
            Get
                Return ResourceManager.GetString("P5463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5464() As String
            Get
                Return ResourceManager.GetString("P5464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5465() As String
            Get
                Return ResourceManager.GetString("P5465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5466() As String
            Get
                Return ResourceManager.GetString("P5466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5467() As String
            Get
                Return ResourceManager.GetString("P5467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5468() As String
            Get
                Return ResourceManager.GetString("P5468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5469() As String
            Get
                Return ResourceManager.GetString("P5469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P547() As String
            Get
                Return ResourceManager.GetString("P547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5470() As String
            Get
                Return ResourceManager.GetString("P5470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5471() As String
            Get
                Return ResourceManager.GetString("P5471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5472() As String
            Get
                Return ResourceManager.GetString("P5472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5473() As String
            Get
                Return ResourceManager.GetString("P5473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5474() As String
            Get
                Return ResourceManager.GetString("P5474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5475() As String
            Get
                Return ResourceManager.GetString("P5475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5476() As String
            Get
                Return ResourceManager.GetString("P5476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5477() As String
            Get
                Return ResourceManager.GetString("P5477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5478() As String
            Get
                Return ResourceManager.GetString("P5478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5479() As String
            Get
                Return ResourceManager.GetString("P5479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P548() As String
            Get
                Return ResourceManager.GetString("P548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5480() As String
            Get
                Return ResourceManager.GetString("P5480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5481() As String
            Get
                Return ResourceManager.GetString("P5481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5482() As String
            Get
                Return ResourceManager.GetString("P5482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5483() As String
            Get
                Return ResourceManager.GetString("P5483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5484() As String
            Get
                Return ResourceManager.GetString("P5484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5485() As String
            Get
                Return ResourceManager.GetString("P5485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5486() As String
            Get
                Return ResourceManager.GetString("P5486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5487() As String
            Get
                Return ResourceManager.GetString("P5487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5488() As String
            Get
                Return ResourceManager.GetString("P5488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5489() As String
            Get
                Return ResourceManager.GetString("P5489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P549() As String
            Get
                Return ResourceManager.GetString("P549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5490() As String
            Get
                Return ResourceManager.GetString("P5490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5491() As String
            Get
                Return ResourceManager.GetString("P5491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5492() As String
            Get
                Return ResourceManager.GetString("P5492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5493() As String
            Get
                Return ResourceManager.GetString("P5493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5494() As String
            Get
                Return ResourceManager.GetString("P5494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5495() As String
            Get
                Return ResourceManager.GetString("P5495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5496() As String
            Get
                Return ResourceManager.GetString("P5496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5497() As String
            Get
                Return ResourceManager.GetString("P5497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5498() As String
            Get
                Return ResourceManager.GetString("P5498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5499() As String
            Get
                Return ResourceManager.GetString("P5499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P55() As String
            Get
                Return ResourceManager.GetString("P55", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P550() As String
            Get
                Return ResourceManager.GetString("P550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5500() As String
            Get
                Return ResourceManager.GetString("P5500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5501() As String
            Get
                Return ResourceManager.GetString("P5501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5502() As String
            Get
                Return ResourceManager.GetString("P5502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5503() As String
            Get
                Return ResourceManager.GetString("P5503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5504() As String
            Get
                Return ResourceManager.GetString("P5504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5505() As String
            Get
                Return ResourceManager.GetString("P5505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5506() As String
            Get
                Return ResourceManager.GetString("P5506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5507() As String
            Get
                Return ResourceManager.GetString("P5507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5508() As String
            Get
                Return ResourceManager.GetString("P5508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5509() As String
            Get
                Return ResourceManager.GetString("P5509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P551() As String
            Get
                Return ResourceManager.GetString("P551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5510() As String
            Get
                Return ResourceManager.GetString("P5510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5511() As String
            Get
                Return ResourceManager.GetString("P5511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5512() As String
            Get
                Return ResourceManager.GetString("P5512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5513() As String
            Get
                Return ResourceManager.GetString("P5513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5514() As String
            Get
                Return ResourceManager.GetString("P5514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5515() As String
            Get
                Return ResourceManager.GetString("P5515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5516() As String
            Get
                Return ResourceManager.GetString("P5516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5517() As String
            Get
                Return ResourceManager.GetString("P5517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5518() As String
            Get
                Return ResourceManager.GetString("P5518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5519() As String
            Get
                Return ResourceManager.GetString("P5519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P552() As String
            Get
                Return ResourceManager.GetString("P552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5520() As String
            Get
                Return ResourceManager.GetString("P5520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5521() As String
            Get
                Return ResourceManager.GetString("P5521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5522() As String
            Get
                Return ResourceManager.GetString("P5522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5523() As String
            Get
                Return ResourceManager.GetString("P5523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5524() As String
            Get
                Return ResourceManager.GetString("P5524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5525() As String
            Get
                Return ResourceManager.GetString("P5525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5526() As String
            Get
                Return ResourceManager.GetString("P5526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5527() As String
            Get
                Return ResourceManager.GetString("P5527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5528() As String
            Get
                Return ResourceManager.GetString("P5528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5529() As String
            Get
                Return ResourceManager.GetString("P5529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P553() As String
            Get
                Return ResourceManager.GetString("P553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5530() As String
            Get
                Return ResourceManager.GetString("P5530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5531() As String
            Get
                Return ResourceManager.GetString("P5531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5532() As String
            Get
                Return ResourceManager.GetString("P5532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5533() As String
            Get
                Return ResourceManager.GetString("P5533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5534() As String
            Get
                Return ResourceManager.GetString("P5534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5535() As String
            Get
                Return ResourceManager.GetString("P5535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5536() As String
            Get
                Return ResourceManager.GetString("P5536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5537() As String
            Get
                Return ResourceManager.GetString("P5537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5538() As String
            Get
                Return ResourceManager.GetString("P5538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5539() As String
            Get
                Return ResourceManager.GetString("P5539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P554() As String
            Get
                Return ResourceManager.GetString("P554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5540() As String
            Get
                Return ResourceManager.GetString("P5540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5541() As String
            Get
                Return ResourceManager.GetString("P5541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5542() As String
            Get
                Return ResourceManager.GetString("P5542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5543() As String
            Get
                Return ResourceManager.GetString("P5543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5544() As String
            Get
                Return ResourceManager.GetString("P5544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5545() As String
            Get
                Return ResourceManager.GetString("P5545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5546() As String
            Get
                Return ResourceManager.GetString("P5546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5547() As String
            Get
                Return ResourceManager.GetString("P5547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5548() As String
            Get
                Return ResourceManager.GetString("P5548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5549() As String
            Get
                Return ResourceManager.GetString("P5549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P555() As String
            Get
                Return ResourceManager.GetString("P555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5550() As String
            Get
                Return ResourceManager.GetString("P5550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5551() As String
            Get
                Return ResourceManager.GetString("P5551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5552() As String
            Get
                Return ResourceManager.GetString("P5552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5553() As String
            Get
                Return ResourceManager.GetString("P5553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5554() As String
            Get
                Return ResourceManager.GetString("P5554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5555() As String
            Get
                Return ResourceManager.GetString("P5555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5556() As String
            Get
                Return ResourceManager.GetString("P5556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5557() As String
            Get
                Return ResourceManager.GetString("P5557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5558() As String
            Get
                Return ResourceManager.GetString("P5558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5559() As String
            Get
                Return ResourceManager.GetString("P5559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P556() As String
            Get
                Return ResourceManager.GetString("P556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5560() As String
            Get
                Return ResourceManager.GetString("P5560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5561() As String
            Get
                Return ResourceManager.GetString("P5561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5562() As String
            Get
                Return ResourceManager.GetString("P5562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5563() As String
            Get
                Return ResourceManager.GetString("P5563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5564() As String
            Get
                Return ResourceManager.GetString("P5564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5565() As String
            Get
                Return ResourceManager.GetString("P5565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5566() As String
            Get
                Return ResourceManager.GetString("P5566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5567() As String
            Get
                Return ResourceManager.GetString("P5567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5568() As String
            Get
                Return ResourceManager.GetString("P5568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5569() As String
            Get
                Return ResourceManager.GetString("P5569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P557() As String
            Get
                Return ResourceManager.GetString("P557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5570() As String
            Get
                Return ResourceManager.GetString("P5570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5571() As String
            Get
                Return ResourceManager.GetString("P5571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5572() As String
            Get
                Return ResourceManager.GetString("P5572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5573() As String
            Get
                Return ResourceManager.GetString("P5573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5574() As String
            Get
                Return ResourceManager.GetString("P5574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5575() As String
            Get
                Return ResourceManager.GetString("P5575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5576() As String
            Get
                Return ResourceManager.GetString("P5576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5577() As String
            Get
                Return ResourceManager.GetString("P5577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5578() As String
            Get
                Return ResourceManager.GetString("P5578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5579() As String
            Get
                Return ResourceManager.GetString("P5579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P558() As String
            Get
                Return ResourceManager.GetString("P558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5580() As String
            Get
                Return ResourceManager.GetString("P5580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5581() As String
            Get
                Return ResourceManager.GetString("P5581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5582() As String
            Get
                Return ResourceManager.GetString("P5582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5583() As String
            Get
                Return ResourceManager.GetString("P5583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5584() As String
            Get
                Return ResourceManager.GetString("P5584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5585() As String
            Get
                Return ResourceManager.GetString("P5585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5586() As String
            Get
                Return ResourceManager.GetString("P5586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5587() As String
            Get
                Return ResourceManager.GetString("P5587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5588() As String
            Get
                Return ResourceManager.GetString("P5588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5589() As String
            Get
                Return ResourceManager.GetString("P5589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P559() As String
            Get
                Return ResourceManager.GetString("P559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5590() As String
            Get
                Return ResourceManager.GetString("P5590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5591() As String
            Get
                Return ResourceManager.GetString("P5591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5592() As String
            Get
                Return ResourceManager.GetString("P5592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5593() As String
            Get
                Return ResourceManager.GetString("P5593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5594() As String
            Get
                Return ResourceManager.GetString("P5594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5595() As String
            Get
                Return ResourceManager.GetString("P5595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5596() As String
            Get
                Return ResourceManager.GetString("P5596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5597() As String
            Get
                Return ResourceManager.GetString("P5597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5598() As String
            Get
                Return ResourceManager.GetString("P5598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5599() As String
            Get
                Return ResourceManager.GetString("P5599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P56() As String
            Get
                Return ResourceManager.GetString("P56", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P560() As String
            Get
                Return ResourceManager.GetString("P560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5600() As String
            Get
                Return ResourceManager.GetString("P5600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5601() As String
            Get
                Return ResourceManager.GetString("P5601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5602() As String
            Get
                Return ResourceManager.GetString("P5602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5603() As String
            Get
                Return ResourceManager.GetString("P5603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5604() As String
            Get
                Return ResourceManager.GetString("P5604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5605() As String
            Get
                Return ResourceManager.GetString("P5605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5606() As String
            Get
                Return ResourceManager.GetString("P5606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5607() As String
            Get
                Return ResourceManager.GetString("P5607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5608() As String
            Get
                Return ResourceManager.GetString("P5608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5609() As String
            Get
                Return ResourceManager.GetString("P5609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P561() As String
            Get
                Return ResourceManager.GetString("P561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5610() As String
            Get
                Return ResourceManager.GetString("P5610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5611() As String
            Get
                Return ResourceManager.GetString("P5611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5612() As String
            Get
                Return ResourceManager.GetString("P5612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5613() As String
            Get
                Return ResourceManager.GetString("P5613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5614() As String
            Get
                Return ResourceManager.GetString("P5614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5615() As String
            Get
                Return ResourceManager.GetString("P5615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5616() As String
            Get
                Return ResourceManager.GetString("P5616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5617() As String
            Get
                Return ResourceManager.GetString("P5617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5618() As String
            Get
                Return ResourceManager.GetString("P5618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5619() As String
            Get
                Return ResourceManager.GetString("P5619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P562() As String
            Get
                Return ResourceManager.GetString("P562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5620() As String
            Get
                Return ResourceManager.GetString("P5620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5621() As String
            Get
                Return ResourceManager.GetString("P5621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5622() As String
            Get
                Return ResourceManager.GetString("P5622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5623() As String
            Get
                Return ResourceManager.GetString("P5623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5624() As String
            Get
                Return ResourceManager.GetString("P5624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5625() As String
            Get
                Return ResourceManager.GetString("P5625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5626() As String
            Get
                Return ResourceManager.GetString("P5626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5627() As String
            Get
                Return ResourceManager.GetString("P5627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5628() As String
            Get
                Return ResourceManager.GetString("P5628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5629() As String
            Get
                Return ResourceManager.GetString("P5629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P563() As String
            Get
                Return ResourceManager.GetString("P563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5630() As String
            Get
                Return ResourceManager.GetString("P5630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5631() As String
            Get
                Return ResourceManager.GetString("P5631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5632() As String
            Get
                Return ResourceManager.GetString("P5632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5633() As String
            Get
                Return ResourceManager.GetString("P5633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5634() As String
            Get
                Return ResourceManager.GetString("P5634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5635() As String
            Get
                Return ResourceManager.GetString("P5635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5636() As String
            Get
                Return ResourceManager.GetString("P5636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5637() As String
            Get
                Return ResourceManager.GetString("P5637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5638() As String
            Get
                Return ResourceManager.GetString("P5638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5639() As String
            Get
                Return ResourceManager.GetString("P5639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P564() As String
            Get
                Return ResourceManager.GetString("P564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5640() As String
            Get
                Return ResourceManager.GetString("P5640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5641() As String
            Get
                Return ResourceManager.GetString("P5641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5642() As String
            Get
                Return ResourceManager.GetString("P5642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5643() As String
            Get
                Return ResourceManager.GetString("P5643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5644() As String
            Get
                Return ResourceManager.GetString("P5644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5645() As String
            Get
                Return ResourceManager.GetString("P5645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5646() As String
            Get
                Return ResourceManager.GetString("P5646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5647() As String
            Get
                Return ResourceManager.GetString("P5647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5648() As String
            Get
                Return ResourceManager.GetString("P5648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5649() As String
            Get
                Return ResourceManager.GetString("P5649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P565() As String
            Get
                Return ResourceManager.GetString("P565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5650() As String
            Get
                Return ResourceManager.GetString("P5650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5651() As String
            Get
                Return ResourceManager.GetString("P5651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5652() As String
            Get
                Return ResourceManager.GetString("P5652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5653() As String
            Get
                Return ResourceManager.GetString("P5653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5654() As String
            Get
                Return ResourceManager.GetString("P5654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5655() As String
            Get
                Return ResourceManager.GetString("P5655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5656() As String
            Get
                Return ResourceManager.GetString("P5656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5657() As String
            Get
                Return ResourceManager.GetString("P5657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5658() As String
            Get
                Return ResourceManager.GetString("P5658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5659() As String
            Get
                Return ResourceManager.GetString("P5659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P566() As String
            Get
                Return ResourceManager.GetString("P566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5660() As String
            Get
                Return ResourceManager.GetString("P5660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5661() As String
            Get
                Return ResourceManager.GetString("P5661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5662() As String
            Get
                Return ResourceManager.GetString("P5662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5663() As String
            Get
                Return ResourceManager.GetString("P5663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5664() As String
            Get
                Return ResourceManager.GetString("P5664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5665() As String
            Get
                Return ResourceManager.GetString("P5665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5666() As String
            Get
                Return ResourceManager.GetString("P5666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5667() As String
            Get
                Return ResourceManager.GetString("P5667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5668() As String
            Get
                Return ResourceManager.GetString("P5668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5669() As String
            Get
                Return ResourceManager.GetString("P5669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P567() As String
            Get
                Return ResourceManager.GetString("P567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P5670() As String
            Get
                Return ResourceManager.GetString("P5670", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
