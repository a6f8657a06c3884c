Namespace My.Resources

    Partial Friend Class ResourceEN

        Friend Shared ReadOnly Property P10505() As String
            Get
                Return ResourceManager.GetString("P10505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10506() As String
            Get
                Return ResourceManager.GetString("P10506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10507() As String
            Get
                Return ResourceManager.GetString("P10507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10508() As String
            Get
                Return ResourceManager.GetString("P10508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10509() As String
            Get
                Return ResourceManager.GetString("P10509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1051() As String
            Get
                Return ResourceManager.GetString("P1051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10510() As String
            Get
                Return ResourceManager.GetString("P10510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10511() As String
            Get
                Return ResourceManager.GetString("P10511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10512() As String
            Get
                Return ResourceManager.GetString("P10512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10513() As String
            Get
                Return ResourceManager.GetString("P10513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10514() As String
            Get
                Return ResourceManager.GetString("P10514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10515() As String
            Get
                Return ResourceManager.GetString("P10515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10516() As String
            Get
                Return ResourceManager.GetString("P10516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10517() As String
            Get
                Return ResourceManager.GetString("P10517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10518() As String
            Get
                Return ResourceManager.GetString("P10518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10519() As String
            Get
                Return ResourceManager.GetString("P10519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1052() As String
            Get
                Return ResourceManager.GetString("P1052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10520() As String
            Get
                Return ResourceManager.GetString("P10520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10521() As String
            Get
                Return ResourceManager.GetString("P10521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10522() As String
            Get
                Return ResourceManager.GetString("P10522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10523() As String
            Get
                Return ResourceManager.GetString("P10523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10524() As String
            Get
                Return ResourceManager.GetString("P10524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10525() As String
            Get
                Return ResourceManager.GetString("P10525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10526() As String
            Get
                Return ResourceManager.GetString("P10526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10527() As String
            Get
                Return ResourceManager.GetString("P10527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10528() As String
            Get
                Return ResourceManager.GetString("P10528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10529() As String
            Get
                Return ResourceManager.GetString("P10529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1053() As String
            Get
                Return ResourceManager.GetString("P1053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10530() As String
            Get
                Return ResourceManager.GetString("P10530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10531() As String
            Get
                Return ResourceManager.GetString("P10531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10532() As String
            Get
                Return ResourceManager.GetString("P10532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10533() As String
            Get
                Return ResourceManager.GetString("P10533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10534() As String
            Get
                Return ResourceManager.GetString("P10534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10535() As String
            Get
                Return ResourceManager.GetString("P10535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10536() As String
            Get
                Return ResourceManager.GetString("P10536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10537() As String
            Get
                Return ResourceManager.GetString("P10537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10538() As String
            Get
                Return ResourceManager.GetString("P10538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10539() As String
            Get
                Return ResourceManager.GetString("P10539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1054() As String
            Get
                Return ResourceManager.GetString("P1054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10540() As String
            Get
                Return ResourceManager.GetString("P10540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10541() As String
            Get
                Return ResourceManager.GetString("P10541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10542() As String
            Get
                Return ResourceManager.GetString("P10542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10543() As String
            Get
                Return ResourceManager.GetString("P10543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10544() As String
            Get
                Return ResourceManager.GetString("P10544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10545() As String
            Get
                Return ResourceManager.GetString("P10545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10546() As String
            Get
                Return ResourceManager.GetString("P10546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10547() As String
            Get
                Return ResourceManager.GetString("P10547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10548() As String
            Get
                Return ResourceManager.GetString("P10548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10549() As String
            Get
                Return ResourceManager.GetString("P10549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1055() As String
            Get
                Return ResourceManager.GetString("P1055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10550() As String
            Get
                Return ResourceManager.GetString("P10550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10551() As String
            Get
                Return ResourceManager.GetString("P10551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10552() As String
            Get
                Return ResourceManager.GetString("P10552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10553() As String
            Get
                Return ResourceManager.GetString("P10553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10554() As String
            Get
                Return ResourceManager.GetString("P10554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10555() As String
            Get
                Return ResourceManager.GetString("P10555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10556() As String
            Get
                Return ResourceManager.GetString("P10556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10557() As String
            Get
                Return ResourceManager.GetString("P10557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10558() As String
            Get
                Return ResourceManager.GetString("P10558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10559() As String
            Get
                Return ResourceManager.GetString("P10559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1056() As String
            Get
                Return ResourceManager.GetString("P1056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10560() As String
            Get
                Return ResourceManager.GetString("P10560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10561() As String
            Get
                Return ResourceManager.GetString("P10561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10562() As String
            Get
                Return ResourceManager.GetString("P10562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10563() As String
            Get
                Return ResourceManager.GetString("P10563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10564() As String
            Get
                Return ResourceManager.GetString("P10564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10565() As String
            Get
                Return ResourceManager.GetString("P10565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10566() As String
            Get
                Return ResourceManager.GetString("P10566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10567() As String
            Get
                Return ResourceManager.GetString("P10567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10568() As String
            Get
                Return ResourceManager.GetString("P10568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10569() As String
            Get
                Return ResourceManager.GetString("P10569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1057() As String
            Get
                Return ResourceManager.GetString("P1057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10570() As String
            Get
                Return ResourceManager.GetString("P10570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10571() As String
            Get
                Return ResourceManager.GetString("P10571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10572() As String
            Get
                Return ResourceManager.GetString("P10572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10573() As String
            Get
                Return ResourceManager.GetString("P10573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10574() As String
            Get
                Return ResourceManager.GetString("P10574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10575() As String
            Get
                Return ResourceManager.GetString("P10575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10576() As String
            Get
                Return ResourceManager.GetString("P10576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10577() As String
            Get
                Return ResourceManager.GetString("P10577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10578() As String
            Get
                Return ResourceManager.GetString("P10578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10579() As String
            Get
                Return ResourceManager.GetString("P10579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1058() As String
            Get
                Return ResourceManager.GetString("P1058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10580() As String
            Get
                Return ResourceManager.GetString("P10580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10581() As String
            Get
                Return ResourceManager.GetString("P10581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10582() As String
            Get
                Return ResourceManager.GetString("P10582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10583() As String
            Get
                Return ResourceManager.GetString("P10583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10584() As String
            Get
                Return ResourceManager.GetString("P10584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10585() As String
            Get
                Return ResourceManager.GetString("P10585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10586() As String
            Get
                Return ResourceManager.GetString("P10586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10587() As String
            Get
                Return ResourceManager.GetString("P10587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10588() As String
            Get
                Return ResourceManager.GetString("P10588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10589() As String
            Get
                Return ResourceManager.GetString("P10589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1059() As String
            Get
                Return ResourceManager.GetString("P1059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10590() As String
            Get
                Return ResourceManager.GetString("P10590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10591() As String
            Get
                Return ResourceManager.GetString("P10591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10592() As String
            Get
                Return ResourceManager.GetString("P10592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10593() As String
            Get
                Return ResourceManager.GetString("P10593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10594() As String
            Get
                Return ResourceManager.GetString("P10594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10595() As String
            Get
                Return ResourceManager.GetString("P10595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10596() As String
            Get
                Return ResourceManager.GetString("P10596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10597() As String
            Get
                Return ResourceManager.GetString("P10597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10598() As String
            Get
                Return ResourceManager.GetString("P10598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10599() As String
            Get
                Return ResourceManager.GetString("P10599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P106() As String
            Get
                Return ResourceManager.GetString("P106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1060() As String
            Get
                Return ResourceManager.GetString("P1060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10600() As String
            Get
                Return ResourceManager.GetString("P10600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10601() As String
            Get
                Return ResourceManager.GetString("P10601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10602() As String
            Get
                Return ResourceManager.GetString("P10602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10603() As String
            Get
                Return ResourceManager.GetString("P10603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10604() As String
            Get
                Return ResourceManager.GetString("P10604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10605() As String
            Get
                Return ResourceManager.GetString("P10605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10606() As String
            Get
                Return ResourceManager.GetString("P10606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10607() As String
            Get
                Return ResourceManager.GetString("P10607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10608() As String
            Get
                Return ResourceManager.GetString("P10608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10609() As String
            Get
                Return ResourceManager.GetString("P10609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1061() As String
            Get
                Return ResourceManager.GetString("P1061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10610() As String
            Get
                Return ResourceManager.GetString("P10610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10611() As String
            Get
                Return ResourceManager.GetString("P10611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10612() As String
            Get
                Return ResourceManager.GetString("P10612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10613() As String
            Get
                Return ResourceManager.GetString("P10613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10614() As String
            Get
                Return ResourceManager.GetString("P10614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10615() As String
            Get
                Return ResourceManager.GetString("P10615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10616() As String
            Get
                Return ResourceManager.GetString("P10616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10617() As String
            Get
                Return ResourceManager.GetString("P10617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10618() As String
            Get
                Return ResourceManager.GetString("P10618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10619() As String
            Get
                Return ResourceManager.GetString("P10619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1062() As String
            Get
                Return ResourceManager.GetString("P1062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10620() As String
            Get
                Return ResourceManager.GetString("P10620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10621() As String
            Get
                Return ResourceManager.GetString("P10621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10622() As String
            Get
                Return ResourceManager.GetString("P10622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10623() As String
            Get
                Return ResourceManager.GetString("P10623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10624() As String
            Get
                Return ResourceManager.GetString("P10624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10625() As String
            Get
                Return ResourceManager.GetString("P10625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10626() As String
            Get
                Return ResourceManager.GetString("P10626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10627() As String
            Get
                Return ResourceManager.GetString("P10627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10628() As String
            Get
                Return ResourceManager.GetString("P10628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10629() As String
            Get
                Return ResourceManager.GetString("P10629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1063() As String
            Get
                Return ResourceManager.GetString("P1063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10630() As String
            Get
                Return ResourceManager.GetString("P10630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10631() As String
            Get
                Return ResourceManager.GetString("P10631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10632() As String
            Get
                Return ResourceManager.GetString("P10632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10633() As String
            Get
                Return ResourceManager.GetString("P10633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10634() As String
            Get
                Return ResourceManager.GetString("P10634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10635() As String
            Get
                Return ResourceManager.GetString("P10635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10636() As String
            Get
                Return ResourceManager.GetString("P10636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10637() As String
            Get
                Return ResourceManager.GetString("P10637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10638() As String
            Get
                Return ResourceManager.GetString("P10638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10639() As String
            Get
                Return ResourceManager.GetString("P10639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1064() As String
            Get
                Return ResourceManager.GetString("P1064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10640() As String
            Get
                Return ResourceManager.GetString("P10640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10641() As String
            Get
                Return ResourceManager.GetString("P10641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10642() As String
            Get
                Return ResourceManager.GetString("P10642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10643() As String
            Get
                Return ResourceManager.GetString("P10643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10644() As String
            Get
                Return ResourceManager.GetString("P10644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10645() As String
            Get
                Return ResourceManager.GetString("P10645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10646() As String
            Get
                Return ResourceManager.GetString("P10646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10647() As String
            Get
                Return ResourceManager.GetString("P10647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10648() As String
            Get
                Return ResourceManager.GetString("P10648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10649() As String
            Get
                Return ResourceManager.GetString("P10649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1065() As String
            Get
                Return ResourceManager.GetString("P1065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10650() As String
            Get
                Return ResourceManager.GetString("P10650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10651() As String
            Get
                Return ResourceManager.GetString("P10651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10652() As String
            Get
                Return ResourceManager.GetString("P10652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10653() As String
            Get
                Return ResourceManager.GetString("P10653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10654() As String
            Get
                Return ResourceManager.GetString("P10654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10655() As String
            Get
                Return ResourceManager.GetString("P10655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10656() As String
            Get
                Return ResourceManager.GetString("P10656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10657() As String
            Get
                Return ResourceManager.GetString("P10657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10658() As String
            Get
                Return ResourceManager.GetString("P10658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10659() As String
            Get
                Return ResourceManager.GetString("P10659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1066() As String
            Get
                Return ResourceManager.GetString("P1066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10660() As String
            Get
                Return ResourceManager.GetString("P10660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10661() As String
            Get
                Return ResourceManager.GetString("P10661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10662() As String
            Get
                Return ResourceManager.GetString("P10662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10663() As String
            Get
                Return ResourceManager.GetString("P10663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10664() As String
            Get
                Return ResourceManager.GetString("P10664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10665() As String
            Get
                Return ResourceManager.GetString("P10665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10666() As String
            Get
                Return ResourceManager.GetString("P10666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10667() As String
            Get
                Return ResourceManager.GetString("P10667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10668() As String
            Get
                Return ResourceManager.GetString("P10668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10669() As String
            Get
                Return ResourceManager.GetString("P10669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1067() As String
            Get
                Return ResourceManager.GetString("P1067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10670() As String
            Get
                Return ResourceManager.GetString("P10670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10671() As String
            Get
                Return ResourceManager.GetString("P10671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10672() As String
            Get
                Return ResourceManager.GetString("P10672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10673() As String
            Get
                Return ResourceManager.GetString("P10673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10674() As String
            Get
                Return ResourceManager.GetString("P10674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10675() As String
            Get
                Return ResourceManager.GetString("P10675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10676() As String
            Get
                Return ResourceManager.GetString("P10676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10677() As String
            Get
                Return ResourceManager.GetString("P10677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10678() As String
            Get
                Return ResourceManager.GetString("P10678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10679() As String
            Get
                Return ResourceManager.GetString("P10679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1068() As String
            Get
                Return ResourceManager.GetString("P1068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10680() As String
            Get
                Return ResourceManager.GetString("P10680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10681() As String
            Get
                Return ResourceManager.GetString("P10681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10682() As String
            Get
                Return ResourceManager.GetString("P10682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10683() As String
            Get
                Return ResourceManager.GetString("P10683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10684() As String
            Get
                Return ResourceManager.GetString("P10684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10685() As String
            Get
                Return ResourceManager.GetString("P10685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10686() As String
            Get
                Return ResourceManager.GetString("P10686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10687() As String
            Get
                Return ResourceManager.GetString("P10687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10688() As String
            Get
                Return ResourceManager.GetString("P10688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10689() As String
            Get
                Return ResourceManager.GetString("P10689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1069() As String
            Get
                Return ResourceManager.GetString("P1069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10690() As String
            Get
                Return ResourceManager.GetString("P10690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10691() As String
            Get
                Return ResourceManager.GetString("P10691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10692() As String
            Get
                Return ResourceManager.GetString("P10692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10693() As String
            Get
                Return ResourceManager.GetString("P10693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10694() As String
            Get
                Return ResourceManager.GetString("P10694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10695() As String
            Get
                Return ResourceManager.GetString("P10695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10696() As String
            Get
                Return ResourceManager.GetString("P10696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10697() As String
            Get
                Return ResourceManager.GetString("P10697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10698() As String
            Get
                Return ResourceManager.GetString("P10698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10699() As String
            Get
                Return ResourceManager.GetString("P10699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P107() As String
            Get
                Return ResourceManager.GetString("P107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1070() As String
            Get
                Return ResourceManager.GetString("P1070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10700() As String
            Get
                Return ResourceManager.GetString("P10700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10701() As String
            Get
                Return ResourceManager.GetString("P10701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10702() As String
            Get
                Return ResourceManager.GetString("P10702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10703() As String
            Get
                Return ResourceManager.GetString("P10703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10704() As String
            Get
                Return ResourceManager.GetString("P10704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10705() As String
            Get
                Return ResourceManager.GetString("P10705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10706() As String
            Get
                Return ResourceManager.GetString("P10706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10707() As String
            Get
                Return ResourceManager.GetString("P10707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10708() As String
            Get
                Return ResourceManager.GetString("P10708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10709() As String
            Get
                Return ResourceManager.GetString("P10709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1071() As String
            Get
                Return ResourceManager.GetString("P1071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10710() As String
            Get
                Return ResourceManager.GetString("P10710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10711() As String
            Get
                Return ResourceManager.GetString("P10711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10712() As String
            Get
                Return ResourceManager.GetString("P10712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10713() As String
            Get
                Return ResourceManager.GetString("P10713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10714() As String
            Get
                Return ResourceManager.GetString("P10714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10715() As String
            Get
                Return ResourceManager.GetString("P10715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10716() As String
            Get
                Return ResourceManager.GetString("P10716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10717() As String
            Get
                Return ResourceManager.GetString("P10717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10718() As String
            Get
                Return ResourceManager.GetString("P10718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10719() As String
            Get
                Return ResourceManager.GetString("P10719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1072() As String
            Get
                Return ResourceManager.GetString("P1072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10720() As String
            Get
                Return ResourceManager.GetString("P10720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10721() As String
            Get
                Return ResourceManager.GetString("P10721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10722() As String
            Get
                Return ResourceManager.GetString("P10722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10723() As String
            Get
                Return ResourceManager.GetString("P10723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10724() As String
            Get
                Return ResourceManager.GetString("P10724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10725() As String
            Get
                Return ResourceManager.GetString("P10725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10726() As String
            Get
                Return ResourceManager.GetString("P10726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10727() As String
            Get
                Return ResourceManager.GetString("P10727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10728() As String
            Get
                Return ResourceManager.GetString("P10728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10729() As String
            Get
                Return ResourceManager.GetString("P10729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1073() As String
            Get
                Return ResourceManager.GetString("P1073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10730() As String
            Get
                Return ResourceManager.GetString("P10730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10731() As String
            Get
                Return ResourceManager.GetString("P10731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10732() As String
            Get
                Return ResourceManager.GetString("P10732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10733() As String
            Get
                Return ResourceManager.GetString("P10733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10734() As String
            Get
                Return ResourceManager.GetString("P10734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10735() As String
            Get
                Return ResourceManager.GetString("P10735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10736() As String
            Get
                Return ResourceManager.GetString("P10736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10737() As String
            Get
                Return ResourceManager.GetString("P10737", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10738() As String
            Get
                Return ResourceManager.GetString("P10738", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10739() As String
            Get
                Return ResourceManager.GetString("P10739", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1074() As String
            Get
                Return ResourceManager.GetString("P1074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10740() As String
            Get
                Return ResourceManager.GetString("P10740", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10741() As String
            Get
                Return ResourceManager.GetString("P10741", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10742() As String
            Get
                Return ResourceManager.GetString("P10742", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10743() As String
            Get
                Return ResourceManager.GetString("P10743", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10744() As String
            Get
                Return ResourceManager.GetString("P10744", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10745() As String
            Get
                Return ResourceManager.GetString("P10745", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10746() As String
            Get
                Return ResourceManager.GetString("P10746", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10747() As String
            Get
                Return ResourceManager.GetString("P10747", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10748() As String
            Get
                Return ResourceManager.GetString("P10748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10749() As String
            Get
                Return ResourceManager.GetString("P10749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1075() As String
            Get
                Return ResourceManager.GetString("P1075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10750() As String
            Get
                Return ResourceManager.GetString("P10750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10751() As String
            Get
                Return ResourceManager.GetString("P10751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10752() As String
            Get
                Return ResourceManager.GetString("P10752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10753() As String
            Get
                Return ResourceManager.GetString("P10753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10754() As String
            Get
                Return ResourceManager.GetString("P10754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10755() As String
            Get
                Return ResourceManager.GetString("P10755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10756() As String
            Get
                Return ResourceManager.GetString("P10756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10757() As String
            Get
                Return ResourceManager.GetString("P10757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10758() As String
            Get
                Return ResourceManager.GetString("P10758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10759() As String
            Get
                Return ResourceManager.GetString("P10759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1076() As String
            Get
                Return ResourceManager.GetString("P1076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10760() As String
            Get
                Return ResourceManager.GetString("P10760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10761() As String
            Get
                Return ResourceManager.GetString("P10761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P10762() As String
            Get
                Return ResourceManager.GetString("P10762", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
