Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P9484() As String
            Get
                Return ResourceManager.GetString("P9484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9485() As String
            Get
                Return ResourceManager.GetString("P9485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9486() As String
            Get
                Return ResourceManager.GetString("P9486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9487() As String
            Get
                Return ResourceManager.GetString("P9487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9488() As String
            Get
                Return ResourceManager.GetString("P9488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9489() As String
            Get
                Return ResourceManager.GetString("P9489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P949() As String
            Get
                Return ResourceManager.GetString("P949", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9490() As String
            Get
                Return ResourceManager.GetString("P9490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9491() As String
            Get
                Return ResourceManager.GetString("P9491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9492() As String
            Get
                Return ResourceManager.GetString("P9492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9493() As String
            Get
                Return ResourceManager.GetString("P9493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9494() As String
            Get
                Return ResourceManager.GetString("P9494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9495() As String
            Get
                Return ResourceManager.GetString("P9495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9496() As String
            Get
                Return ResourceManager.GetString("P9496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9497() As String
            Get
                Return ResourceManager.GetString("P9497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9498() As String
            Get
                Return ResourceManager.GetString("P9498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9499() As String
            Get
                Return ResourceManager.GetString("P9499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P95() As String
            Get
                Return ResourceManager.GetString("P95", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P950() As String
            Get
                Return ResourceManager.GetString("P950", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9500() As String
            Get
                Return ResourceManager.GetString("P9500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9501() As String
            Get
                Return ResourceManager.GetString("P9501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9502() As String
            Get
                Return ResourceManager.GetString("P9502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9503() As String
            Get
                Return ResourceManager.GetString("P9503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9504() As String
            Get
                Return ResourceManager.GetString("P9504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9505() As String
            Get
                Return ResourceManager.GetString("P9505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9506() As String
            Get
                Return ResourceManager.GetString("P9506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9507() As String
            Get
                Return ResourceManager.GetString("P9507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9508() As String
            Get
                Return ResourceManager.GetString("P9508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9509() As String
            Get
                Return ResourceManager.GetString("P9509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P951() As String
            Get
                Return ResourceManager.GetString("P951", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9510() As String
            Get
                Return ResourceManager.GetString("P9510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9511() As String
            Get
                Return ResourceManager.GetString("P9511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9512() As String
            Get
                Return ResourceManager.GetString("P9512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9513() As String
            Get
                Return ResourceManager.GetString("P9513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9514() As String
            Get
                Return ResourceManager.GetString("P9514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9515() As String
            Get
                Return ResourceManager.GetString("P9515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9516() As String
            Get
                Return ResourceManager.GetString("P9516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9517() As String
            Get
                Return ResourceManager.GetString("P9517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9518() As String
            Get
                Return ResourceManager.GetString("P9518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9519() As String
            Get
                Return ResourceManager.GetString("P9519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P952() As String
            Get
                Return ResourceManager.GetString("P952", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9520() As String
            Get
                Return ResourceManager.GetString("P9520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9521() As String
            Get
                Return ResourceManager.GetString("P9521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9522() As String
            Get
                Return ResourceManager.GetString("P9522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9523() As String
            Get
                Return ResourceManager.GetString("P9523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9524() As String
            Get
                Return ResourceManager.GetString("P9524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9525() As String
            Get
                Return ResourceManager.GetString("P9525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9526() As String
            Get
                Return ResourceManager.GetString("P9526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9527() As String
            Get
                Return ResourceManager.GetString("P9527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9528() As String
            Get
                Return ResourceManager.GetString("P9528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9529() As String
            Get
                Return ResourceManager.GetString("P9529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P953() As String
            Get
                Return ResourceManager.GetString("P953", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9530() As String
            Get
                Return ResourceManager.GetString("P9530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9531() As String
            Get
                Return ResourceManager.GetString("P9531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9532() As String
            Get
                Return ResourceManager.GetString("P9532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9533() As String
            Get
                Return ResourceManager.GetString("P9533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9534() As String
            Get
                Return ResourceManager.GetString("P9534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9535() As String
            Get
                Return ResourceManager.GetString("P9535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9536() As String
            Get
                Return ResourceManager.GetString("P9536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9537() As String
            Get
                Return ResourceManager.GetString("P9537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9538() As String
            Get
                Return ResourceManager.GetString("P9538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9539() As String
            Get
                Return ResourceManager.GetString("P9539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P954() As String
            Get
                Return ResourceManager.GetString("P954", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9540() As String
            Get
                Return ResourceManager.GetString("P9540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9541() As String
            Get
                Return ResourceManager.GetString("P9541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9542() As String
            Get
                Return ResourceManager.GetString("P9542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9543() As String
            Get
                Return ResourceManager.GetString("P9543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9544() As String
            Get
                Return ResourceManager.GetString("P9544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9545() As String
            Get
                Return ResourceManager.GetString("P9545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9546() As String
            Get
                Return ResourceManager.GetString("P9546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9547() As String
            Get
                Return ResourceManager.GetString("P9547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9548() As String
            Get
                Return ResourceManager.GetString("P9548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9549() As String
            Get
                Return ResourceManager.GetString("P9549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P955() As String
            Get
                Return ResourceManager.GetString("P955", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9550() As String
            Get
                Return ResourceManager.GetString("P9550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9551() As String
            Get
                Return ResourceManager.GetString("P9551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9552() As String
            Get
                Return ResourceManager.GetString("P9552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9553() As String
            Get
                Return ResourceManager.GetString("P9553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9554() As String
            Get
                Return ResourceManager.GetString("P9554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9555() As String
            Get
                Return ResourceManager.GetString("P9555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9556() As String
            Get
                Return ResourceManager.GetString("P9556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9557() As String
            Get
                Return ResourceManager.GetString("P9557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9558() As String
            Get
                Return ResourceManager.GetString("P9558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9559() As String
            Get
                Return ResourceManager.GetString("P9559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P956() As String
            Get
                Return ResourceManager.GetString("P956", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9560() As String
            Get
                Return ResourceManager.GetString("P9560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9561() As String
            Get
                Return ResourceManager.GetString("P9561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9562() As String
            Get
                Return ResourceManager.GetString("P9562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9563() As String
            Get
                Return ResourceManager.GetString("P9563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9564() As String
            Get
                Return ResourceManager.GetString("P9564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9565() As String
            Get
                Return ResourceManager.GetString("P9565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9566() As String
            Get
                Return ResourceManager.GetString("P9566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9567() As String
            Get
                Return ResourceManager.GetString("P9567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9568() As String
            Get
                Return ResourceManager.GetString("P9568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9569() As String
            Get
                Return ResourceManager.GetString("P9569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P957() As String
            Get
                Return ResourceManager.GetString("P957", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9570() As String
            Get
                Return ResourceManager.GetString("P9570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9571() As String
            Get
                Return ResourceManager.GetString("P9571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9572() As String
            Get
                Return ResourceManager.GetString("P9572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9573() As String
            Get
                Return ResourceManager.GetString("P9573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9574() As String
            Get
                Return ResourceManager.GetString("P9574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9575() As String
            Get
                Return ResourceManager.GetString("P9575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9576() As String
            Get
                Return ResourceManager.GetString("P9576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9577() As String
            Get
                Return ResourceManager.GetString("P9577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9578() As String
            Get
                Return ResourceManager.GetString("P9578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9579() As String
            Get
                Return ResourceManager.GetString("P9579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P958() As String
            Get
                Return ResourceManager.GetString("P958", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9580() As String
            Get
                Return ResourceManager.GetString("P9580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9581() As String
            Get
                Return ResourceManager.GetString("P9581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9582() As String
            Get
                Return ResourceManager.GetString("P9582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9583() As String
            Get
                Return ResourceManager.GetString("P9583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9584() As String
            Get
                Return ResourceManager.GetString("P9584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9585() As String
            Get
                Return ResourceManager.GetString("P9585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9586() As String
            Get
                Return ResourceManager.GetString("P9586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9587() As String
            Get
                Return ResourceManager.GetString("P9587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9588() As String
            Get
                Return ResourceManager.GetString("P9588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9589() As String
            Get
                Return ResourceManager.GetString("P9589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P959() As String
            Get
                Return ResourceManager.GetString("P959", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9590() As String
            Get
                Return ResourceManager.GetString("P9590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9591() As String
            Get
                Return ResourceManager.GetString("P9591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9592() As String
            Get
                Return ResourceManager.GetString("P9592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9593() As String
            Get
                Return ResourceManager.GetString("P9593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9594() As String
            Get
                Return ResourceManager.GetString("P9594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9595() As String
            Get
                Return ResourceManager.GetString("P9595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9596() As String
            Get
                Return ResourceManager.GetString("P9596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9597() As String
            Get
                Return ResourceManager.GetString("P9597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9598() As String
            Get
                Return ResourceManager.GetString("P9598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9599() As String
            Get
                Return ResourceManager.GetString("P9599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P96() As String
            Get
                Return ResourceManager.GetString("P96", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P960() As String
            Get
                Return ResourceManager.GetString("P960", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9600() As String
            Get
                Return ResourceManager.GetString("P9600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9601() As String
            Get
                Return ResourceManager.GetString("P9601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9602() As String
            Get
                Return ResourceManager.GetString("P9602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9603() As String
            Get
                Return ResourceManager.GetString("P9603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9604() As String
            Get
                Return ResourceManager.GetString("P9604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9605() As String
            Get
                Return ResourceManager.GetString("P9605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9606() As String
            Get
                Return ResourceManager.GetString("P9606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9607() As String
            Get
                Return ResourceManager.GetString("P9607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9608() As String
            Get
                Return ResourceManager.GetString("P9608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9609() As String
            Get
                Return ResourceManager.GetString("P9609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P961() As String
            Get
                Return ResourceManager.GetString("P961", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9610() As String
            Get
                Return ResourceManager.GetString("P9610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9611() As String
            Get
                Return ResourceManager.GetString("P9611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9612() As String
            Get
                Return ResourceManager.GetString("P9612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9613() As String
            Get
                Return ResourceManager.GetString("P9613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9614() As String
            Get
                Return ResourceManager.GetString("P9614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9615() As String
            Get
                Return ResourceManager.GetString("P9615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9616() As String
            Get
                Return ResourceManager.GetString("P9616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9617() As String
            Get
                Return ResourceManager.GetString("P9617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9618() As String
            Get
                Return ResourceManager.GetString("P9618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9619() As String
            Get
                Return ResourceManager.GetString("P9619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P962() As String
            Get
                Return ResourceManager.GetString("P962", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9620() As String
            Get
                Return ResourceManager.GetString("P9620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9621() As String
            Get
                Return ResourceManager.GetString("P9621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9622() As String
            Get
                Return ResourceManager.GetString("P9622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9623() As String
            Get
                Return ResourceManager.GetString("P9623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9624() As String
            Get
                Return ResourceManager.GetString("P9624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9625() As String
            Get
                Return ResourceManager.GetString("P9625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9626() As String
            Get
                Return ResourceManager.GetString("P9626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9627() As String
            Get
                Return ResourceManager.GetString("P9627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9628() As String
            Get
                Return ResourceManager.GetString("P9628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9629() As String
            Get
                Return ResourceManager.GetString("P9629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P963() As String
            Get
                Return ResourceManager.GetString("P963", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9630() As String
            Get
                Return ResourceManager.GetString("P9630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9631() As String
            Get
                Return ResourceManager.GetString("P9631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9632() As String
            Get
                Return ResourceManager.GetString("P9632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9633() As String
            Get
                Return ResourceManager.GetString("P9633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9634() As String
            Get
                Return ResourceManager.GetString("P9634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9635() As String
            Get
                Return ResourceManager.GetString("P9635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9636() As String
            Get
                Return ResourceManager.GetString("P9636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9637() As String
            Get
                Return ResourceManager.GetString("P9637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9638() As String
            Get
                Return ResourceManager.GetString("P9638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9639() As String
            Get
                Return ResourceManager.GetString("P9639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P964() As String
            Get
                Return ResourceManager.GetString("P964", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9640() As String
            Get
                Return ResourceManager.GetString("P9640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9641() As String
            Get
                Return ResourceManager.GetString("P9641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9642() As String
            Get
                Return ResourceManager.GetString("P9642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9643() As String
            Get
                Return ResourceManager.GetString("P9643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9644() As String
            Get
                Return ResourceManager.GetString("P9644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9645() As String
            Get
                Return ResourceManager.GetString("P9645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9646() As String
            Get
                Return ResourceManager.GetString("P9646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9647() As String
            Get
                Return ResourceManager.GetString("P9647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9648() As String
            Get
                Return ResourceManager.GetString("P9648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9649() As String
            Get
                Return ResourceManager.GetString("P9649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P965() As String
            Get
                Return ResourceManager.GetString("P965", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9650() As String
            Get
                Return ResourceManager.GetString("P9650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9651() As String
            Get
                Return ResourceManager.GetString("P9651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9652() As String
            Get
                Return ResourceManager.GetString("P9652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9653() As String
            Get
                Return ResourceManager.GetString("P9653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9654() As String
            Get
                Return ResourceManager.GetString("P9654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9655() As String
            Get
                Return ResourceManager.GetString("P9655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9656() As String
            Get
                Return ResourceManager.GetString("P9656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9657() As String
            Get
                Return ResourceManager.GetString("P9657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9658() As String
            Get
                Return ResourceManager.GetString("P9658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9659() As String
            Get
                Return ResourceManager.GetString("P9659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P966() As String
            Get
                Return ResourceManager.GetString("P966", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9660() As String
            Get
                Return ResourceManager.GetString("P9660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9661() As String
            Get
                Return ResourceManager.GetString("P9661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9662() As String
            Get
                Return ResourceManager.GetString("P9662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9663() As String
            Get
                Return ResourceManager.GetString("P9663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9664() As String
            Get
                Return ResourceManager.GetString("P9664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9665() As String
            Get
                Return ResourceManager.GetString("P9665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9666() As String
            Get
                Return ResourceManager.GetString("P9666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9667() As String
            Get
                Return ResourceManager.GetString("P9667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9668() As String
            Get
                Return ResourceManager.GetString("P9668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9669() As String
            Get
                Return ResourceManager.GetString("P9669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P967() As String
            Get
                Return ResourceManager.GetString("P967", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9670() As String
            Get
                Return ResourceManager.GetString("P9670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9671() As String
            Get
                Return ResourceManager.GetString("P9671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9672() As String
            Get
                Return ResourceManager.GetString("P9672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9673() As String
            Get
                Return ResourceManager.GetString("P9673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9674() As String
            Get
                Return ResourceManager.GetString("P9674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9675() As String
            Get
                Return ResourceManager.GetString("P9675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9676() As String
            Get
                Return ResourceManager.GetString("P9676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9677() As String
            Get
                Return ResourceManager.GetString("P9677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9678() As String
            Get
                Return ResourceManager.GetString("P9678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9679() As String
            Get
                Return ResourceManager.GetString("P9679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P968() As String
            Get
                Return ResourceManager.GetString("P968", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9680() As String
            Get
                Return ResourceManager.GetString("P9680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9681() As String
            Get
                Return ResourceManager.GetString("P9681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9682() As String
            Get
                Return ResourceManager.GetString("P9682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9683() As String
            Get
                Return ResourceManager.GetString("P9683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9684() As String
            Get
                Return ResourceManager.GetString("P9684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9685() As String
            Get
                Return ResourceManager.GetString("P9685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9686() As String
            Get
                Return ResourceManager.GetString("P9686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9687() As String
            Get
                Return ResourceManager.GetString("P9687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9688() As String
            Get
                Return ResourceManager.GetString("P9688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9689() As String
            Get
                Return ResourceManager.GetString("P9689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P969() As String
            Get
                Return ResourceManager.GetString("P969", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9690() As String
            Get
                Return ResourceManager.GetString("P9690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9691() As String
            Get
                Return ResourceManager.GetString("P9691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9692() As String
            Get
                Return ResourceManager.GetString("P9692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9693() As String
            Get
                Return ResourceManager.GetString("P9693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9694() As String
            Get
                Return ResourceManager.GetString("P9694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9695() As String
            Get
                Return ResourceManager.GetString("P9695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9696() As String
            Get
                Return ResourceManager.GetString("P9696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9697() As String
            Get
                Return ResourceManager.GetString("P9697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9698() As String
            Get
                Return ResourceManager.GetString("P9698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9699() As String
            Get
                Return ResourceManager.GetString("P9699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P97() As String
            Get
                Return ResourceManager.GetString("P97", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P970() As String
            Get
                Return ResourceManager.GetString("P970", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9700() As String
            Get
                Return ResourceManager.GetString("P9700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9701() As String
            Get
                Return ResourceManager.GetString("P9701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9702() As String
            Get
                Return ResourceManager.GetString("P9702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9703() As String
            Get
                Return ResourceManager.GetString("P9703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9704() As String
            Get
                Return ResourceManager.GetString("P9704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9705() As String
            Get
                Return ResourceManager.GetString("P9705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9706() As String
            Get
                Return ResourceManager.GetString("P9706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9707() As String
            Get
                Return ResourceManager.GetString("P9707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9708() As String
            Get
                Return ResourceManager.GetString("P9708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9709() As String
            Get
                Return ResourceManager.GetString("P9709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P971() As String
            Get
                Return ResourceManager.GetString("P971", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9710() As String
            Get
                Return ResourceManager.GetString("P9710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9711() As String
            Get
                Return ResourceManager.GetString("P9711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9712() As String
            Get
                Return ResourceManager.GetString("P9712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9713() As String
            Get
                Return ResourceManager.GetString("P9713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9714() As String
            Get
                Return ResourceManager.GetString("P9714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9715() As String
            Get
                Return ResourceManager.GetString("P9715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9716() As String
            Get
                Return ResourceManager.GetString("P9716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9717() As String
            Get
                Return ResourceManager.GetString("P9717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9718() As String
            Get
                Return ResourceManager.GetString("P9718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9719() As String
            Get
                Return ResourceManager.GetString("P9719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P972() As String
            Get
                Return ResourceManager.GetString("P972", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9720() As String
            Get
                Return ResourceManager.GetString("P9720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9721() As String
            Get
                Return ResourceManager.GetString("P9721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9722() As String
            Get
                Return ResourceManager.GetString("P9722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9723() As String
            Get
                Return ResourceManager.GetString("P9723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9724() As String
            Get
                Return ResourceManager.GetString("P9724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9725() As String
            Get
                Return ResourceManager.GetString("P9725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9726() As String
            Get
                Return ResourceManager.GetString("P9726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9727() As String
            Get
                Return ResourceManager.GetString("P9727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9728() As String
            Get
                Return ResourceManager.GetString("P9728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9729() As String
            Get
                Return ResourceManager.GetString("P9729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P973() As String
            Get
                Return ResourceManager.GetString("P973", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9730() As String
            Get
                Return ResourceManager.GetString("P9730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9731() As String
            Get
                Return ResourceManager.GetString("P9731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9732() As String
            Get
                Return ResourceManager.GetString("P9732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9733() As String
            Get
                Return ResourceManager.GetString("P9733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9734() As String
            Get
                Return ResourceManager.GetString("P9734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9735() As String
            Get
                Return ResourceManager.GetString("P9735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9736() As String
            Get
                Return ResourceManager.GetString("P9736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9737() As String
            Get
                Return ResourceManager.GetString("P9737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9738() As String
            Get
                Return ResourceManager.GetString("P9738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9739() As String
            Get
                Return ResourceManager.GetString("P9739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P974() As String
            Get
                Return ResourceManager.GetString("P974", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9740() As String
            Get
                Return ResourceManager.GetString("P9740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P9741() As String
            Get
                Return ResourceManager.GetString("P9741", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
