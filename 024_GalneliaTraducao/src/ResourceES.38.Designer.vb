Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P748() As String
            Get
                Return ResourceManager.GetString("P748", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7480() As String
            Get
                Return ResourceManager.GetString("P7480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7481() As String
            Get
                Return ResourceManager.GetString("P7481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7482() As String
            Get
                Return ResourceManager.GetString("P7482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7483() As String
            Get
                Return ResourceManager.GetString("P7483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7484() As String
            Get
                Return ResourceManager.GetString("P7484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7485() As String
            Get
                Return ResourceManager.GetString("P7485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7486() As String
            Get
                Return ResourceManager.GetString("P7486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7487() As String
            Get
                Return ResourceManager.GetString("P7487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7488() As String
            Get
                Return ResourceManager.GetString("P7488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7489() As String
            Get
                Return ResourceManager.GetString("P7489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P749() As String
            Get
                Return ResourceManager.GetString("P749", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7490() As String
            Get
                Return ResourceManager.GetString("P7490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7491() As String
            Get
                Return ResourceManager.GetString("P7491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7492() As String
            Get
                Return ResourceManager.GetString("P7492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7493() As String
            Get
                Return ResourceManager.GetString("P7493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7494() As String
            Get
                Return ResourceManager.GetString("P7494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7495() As String
            Get
                Return ResourceManager.GetString("P7495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7496() As String
            Get
                Return ResourceManager.GetString("P7496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7497() As String
            Get
                Return ResourceManager.GetString("P7497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7498() As String
            Get
                Return ResourceManager.GetString("P7498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7499() As String
            Get
                Return ResourceManager.GetString("P7499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P75() As String
            Get
                Return ResourceManager.GetString("P75", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P750() As String
            Get
                Return ResourceManager.GetString("P750", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7500() As String
            Get
                Return ResourceManager.GetString("P7500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7501() As String
            Get
                Return ResourceManager.GetString("P7501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7502() As String
            Get
                Return ResourceManager.GetString("P7502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7503() As String
            Get
                Return ResourceManager.GetString("P7503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7504() As String
            Get
                Return ResourceManager.GetString("P7504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7505() As String
            Get
                Return ResourceManager.GetString("P7505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7506() As String
            Get
                Return ResourceManager.GetString("P7506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7507() As String
            Get
                Return ResourceManager.GetString("P7507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7508() As String
            Get
                Return ResourceManager.GetString("P7508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7509() As String
            Get
                Return ResourceManager.GetString("P7509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P751() As String
            Get
                Return ResourceManager.GetString("P751", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7510() As String
            Get
                Return ResourceManager.GetString("P7510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7511() As String
            Get
                Return ResourceManager.GetString("P7511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7512() As String
            Get
                Return ResourceManager.GetString("P7512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7513() As String
            Get
                Return ResourceManager.GetString("P7513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7514() As String
            Get
                Return ResourceManager.GetString("P7514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7515() As String
            Get
                Return ResourceManager.GetString("P7515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7516() As String
            Get
                Return ResourceManager.GetString("P7516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7517() As String
            Get
                Return ResourceManager.GetString("P7517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7518() As String
            Get
                Return ResourceManager.GetString("P7518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7519() As String
            Get
                Return ResourceManager.GetString("P7519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P752() As String
            Get
                Return ResourceManager.GetString("P752", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7520() As String
            Get
                Return ResourceManager.GetString("P7520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7521() As String
            Get
                Return ResourceManager.GetString("P7521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7522() As String
            Get
                Return ResourceManager.GetString("P7522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7523() As String
            Get
                Return ResourceManager.GetString("P7523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7524() As String
            Get
                Return ResourceManager.GetString("P7524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7525() As String
            Get
                Return ResourceManager.GetString("P7525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7526() As String
            Get
                Return ResourceManager.GetString("P7526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7527() As String
            Get
                Return ResourceManager.GetString("P7527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7528() As String
            Get
                Return ResourceManager.GetString("P7528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7529() As String
            Get
                Return ResourceManager.GetString("P7529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P753() As String
            Get
                Return ResourceManager.GetString("P753", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7530() As String
            Get
                Return ResourceManager.GetString("P7530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7531() As String
            Get
                Return ResourceManager.GetString("P7531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7532() As String
            Get
                Return ResourceManager.GetString("P7532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7533() As String
            Get
                Return ResourceManager.GetString("P7533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7534() As String
            Get
                Return ResourceManager.GetString("P7534", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7535() As String
            Get
                Return ResourceManager.GetString("P7535", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7536() As String
            Get
                Return ResourceManager.GetString("P7536", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7537() As String
            Get
                Return ResourceManager.GetString("P7537", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7538() As String
            Get
                Return ResourceManager.GetString("P7538", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7539() As String
            Get
                Return ResourceManager.GetString("P7539", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P754() As String
            Get
                Return ResourceManager.GetString("P754", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7540() As String
            Get
                Return ResourceManager.GetString("P7540", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7541() As String
            Get
                Return ResourceManager.GetString("P7541", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7542() As String
            Get
                Return ResourceManager.GetString("P7542", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7543() As String
            Get
                Return ResourceManager.GetString("P7543", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7544() As String
            Get
                Return ResourceManager.GetString("P7544", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7545() As String
            Get
                Return ResourceManager.GetString("P7545", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7546() As String
            Get
                Return ResourceManager.GetString("P7546", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7547() As String
            Get
                Return ResourceManager.GetString("P7547", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7548() As String
            Get
                Return ResourceManager.GetString("P7548", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7549() As String
            Get
                Return ResourceManager.GetString("P7549", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P755() As String
            Get
                Return ResourceManager.GetString("P755", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7550() As String
            Get
                Return ResourceManager.GetString("P7550", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7551() As String
            Get
                Return ResourceManager.GetString("P7551", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7552() As String
            Get
                Return ResourceManager.GetString("P7552", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7553() As String
            Get
                Return ResourceManager.GetString("P7553", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7554() As String
            Get
                Return ResourceManager.GetString("P7554", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7555() As String
            Get
                Return ResourceManager.GetString("P7555", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7556() As String
            Get
                Return ResourceManager.GetString("P7556", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7557() As String
            Get
                Return ResourceManager.GetString("P7557", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7558() As String
            Get
                Return ResourceManager.GetString("P7558", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7559() As String
            Get
                Return ResourceManager.GetString("P7559", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P756() As String
            Get
                Return ResourceManager.GetString("P756", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7560() As String
            Get
                Return ResourceManager.GetString("P7560", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7561() As String
            Get
                Return ResourceManager.GetString("P7561", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7562() As String
            Get
                Return ResourceManager.GetString("P7562", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7563() As String
            Get
                Return ResourceManager.GetString("P7563", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7564() As String
            Get
                Return ResourceManager.GetString("P7564", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7565() As String
            Get
                Return ResourceManager.GetString("P7565", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7566() As String
            Get
                Return ResourceManager.GetString("P7566", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7567() As String
            Get
                Return ResourceManager.GetString("P7567", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7568() As String
            Get
                Return ResourceManager.GetString("P7568", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7569() As String
            Get
                Return ResourceManager.GetString("P7569", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P757() As String
            Get
                Return ResourceManager.GetString("P757", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7570() As String
            Get
                Return ResourceManager.GetString("P7570", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7571() As String
            Get
                Return ResourceManager.GetString("P7571", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7572() As String
            Get
                Return ResourceManager.GetString("P7572", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7573() As String
            Get
                Return ResourceManager.GetString("P7573", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7574() As String
            Get
                Return ResourceManager.GetString("P7574", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7575() As String
            Get
                Return ResourceManager.GetString("P7575", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7576() As String
            Get
                Return ResourceManager.GetString("P7576", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7577() As String
            Get
                Return ResourceManager.GetString("P7577", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7578() As String
            Get
                Return ResourceManager.GetString("P7578", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7579() As String
            Get
                Return ResourceManager.GetString("P7579", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P758() As String
            Get
                Return ResourceManager.GetString("P758", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7580() As String
            Get
                Return ResourceManager.GetString("P7580", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7581() As String
            Get
                Return ResourceManager.GetString("P7581", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7582() As String
            Get
                Return ResourceManager.GetString("P7582", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7583() As String
            Get
                Return ResourceManager.GetString("P7583", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7584() As String
            Get
                Return ResourceManager.GetString("P7584", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7585() As String
            Get
                Return ResourceManager.GetString("P7585", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7586() As String
            Get
                Return ResourceManager.GetString("P7586", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7587() As String
            Get
                Return ResourceManager.GetString("P7587", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7588() As String
            Get
                Return ResourceManager.GetString("P7588", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7589() As String
            Get
                Return ResourceManager.GetString("P7589", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P759() As String
            Get
                Return ResourceManager.GetString("P759", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7590() As String
            Get
                Return ResourceManager.GetString("P7590", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7591() As String
            Get
                Return ResourceManager.GetString("P7591", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7592() As String
            Get
                Return ResourceManager.GetString("P7592", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7593() As String
            Get
                Return ResourceManager.GetString("P7593", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7594() As String
            Get
                Return ResourceManager.GetString("P7594", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7595() As String
            Get
                Return ResourceManager.GetString("P7595", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7596() As String
            Get
                Return ResourceManager.GetString("P7596", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7597() As String
            Get
                Return ResourceManager.GetString("P7597", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7598() As String
            Get
                Return ResourceManager.GetString("P7598", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7599() As String
            Get
                Return ResourceManager.GetString("P7599", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P76() As String
            Get
                Return ResourceManager.GetString("P76", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P760() As String
            Get
                Return ResourceManager.GetString("P760", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7600() As String
            Get
                Return ResourceManager.GetString("P7600", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7601() As String
            Get
                Return ResourceManager.GetString("P7601", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7602() As String
            Get
                Return ResourceManager.GetString("P7602", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7603() As String
            Get
                Return ResourceManager.GetString("P7603", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7604() As String
            Get
                Return ResourceManager.GetString("P7604", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7605() As String
            Get
                Return ResourceManager.GetString("P7605", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7606() As String
            Get
                Return ResourceManager.GetString("P7606", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7607() As String
            Get
                Return ResourceManager.GetString("P7607", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7608() As String
            Get
                Return ResourceManager.GetString("P7608", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7609() As String
            Get
                Return ResourceManager.GetString("P7609", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P761() As String
            Get
                Return ResourceManager.GetString("P761", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7610() As String
            Get
                Return ResourceManager.GetString("P7610", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7611() As String
            Get
                Return ResourceManager.GetString("P7611", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7612() As String
            Get
                Return ResourceManager.GetString("P7612", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7613() As String
            Get
                Return ResourceManager.GetString("P7613", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7614() As String
            Get
                Return ResourceManager.GetString("P7614", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7615() As String
            Get
                Return ResourceManager.GetString("P7615", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7616() As String
            Get
                Return ResourceManager.GetString("P7616", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7617() As String
            Get
                Return ResourceManager.GetString("P7617", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7618() As String
            Get
                Return ResourceManager.GetString("P7618", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7619() As String
            Get
                Return ResourceManager.GetString("P7619", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P762() As String
            Get
                Return ResourceManager.GetString("P762", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7620() As String
            Get
                Return ResourceManager.GetString("P7620", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7621() As String
            Get
                Return ResourceManager.GetString("P7621", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7622() As String
            Get
                Return ResourceManager.GetString("P7622", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7623() As String
            Get
                Return ResourceManager.GetString("P7623", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7624() As String
            Get
                Return ResourceManager.GetString("P7624", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7625() As String
            Get
                Return ResourceManager.GetString("P7625", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7626() As String
            Get
                Return ResourceManager.GetString("P7626", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7627() As String
            Get
                Return ResourceManager.GetString("P7627", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7628() As String
            Get
                Return ResourceManager.GetString("P7628", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7629() As String
            Get
                Return ResourceManager.GetString("P7629", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P763() As String
            Get
                Return ResourceManager.GetString("P763", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7630() As String
            Get
                Return ResourceManager.GetString("P7630", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7631() As String
            Get
                Return ResourceManager.GetString("P7631", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7632() As String
            Get
                Return ResourceManager.GetString("P7632", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7633() As String
            Get
                Return ResourceManager.GetString("P7633", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7634() As String
            Get
                Return ResourceManager.GetString("P7634", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7635() As String
            Get
                Return ResourceManager.GetString("P7635", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7636() As String
            Get
                Return ResourceManager.GetString("P7636", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7637() As String
            Get
                Return ResourceManager.GetString("P7637", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7638() As String
            Get
                Return ResourceManager.GetString("P7638", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7639() As String
            Get
                Return ResourceManager.GetString("P7639", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P764() As String
            Get
                Return ResourceManager.GetString("P764", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7640() As String
            Get
                Return ResourceManager.GetString("P7640", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7641() As String
            Get
                Return ResourceManager.GetString("P7641", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7642() As String
            Get
                Return ResourceManager.GetString("P7642", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7643() As String
            Get
                Return ResourceManager.GetString("P7643", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7644() As String
            Get
                Return ResourceManager.GetString("P7644", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7645() As String
            Get
                Return ResourceManager.GetString("P7645", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7646() As String
            Get
                Return ResourceManager.GetString("P7646", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7647() As String
            Get
                Return ResourceManager.GetString("P7647", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7648() As String
            Get
                Return ResourceManager.GetString("P7648", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7649() As String
            Get
                Return ResourceManager.GetString("P7649", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P765() As String
            Get
                Return ResourceManager.GetString("P765", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7650() As String
            Get
                Return ResourceManager.GetString("P7650", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7651() As String
            Get
                Return ResourceManager.GetString("P7651", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7652() As String
            Get
                Return ResourceManager.GetString("P7652", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7653() As String
            Get
                Return ResourceManager.GetString("P7653", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7654() As String
            Get
                Return ResourceManager.GetString("P7654", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7655() As String
            Get
                Return ResourceManager.GetString("P7655", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7656() As String
            Get
                Return ResourceManager.GetString("P7656", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7657() As String
            Get
                Return ResourceManager.GetString("P7657", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7658() As String
            Get
                Return ResourceManager.GetString("P7658", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7659() As String
            Get
                Return ResourceManager.GetString("P7659", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P766() As String
            Get
                Return ResourceManager.GetString("P766", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7660() As String
            Get
                Return ResourceManager.GetString("P7660", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7661() As String
            Get
                Return ResourceManager.GetString("P7661", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7662() As String
            Get
                Return ResourceManager.GetString("P7662", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7663() As String
            Get
                Return ResourceManager.GetString("P7663", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7664() As String
            Get
                Return ResourceManager.GetString("P7664", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7665() As String
            Get
                Return ResourceManager.GetString("P7665", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7666() As String
            Get
                Return ResourceManager.GetString("P7666", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7667() As String
            Get
                Return ResourceManager.GetString("P7667", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7668() As String
            Get
                Return ResourceManager.GetString("P7668", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7669() As String
            Get
                Return ResourceManager.GetString("P7669", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P767() As String
            Get
                Return ResourceManager.GetString("P767", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7670() As String
            Get
                Return ResourceManager.GetString("P7670", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7671() As String
            Get
                Return ResourceManager.GetString("P7671", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7672() As String
            Get
                Return ResourceManager.GetString("P7672", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7673() As String
            Get
                Return ResourceManager.GetString("P7673", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7674() As String
            Get
                Return ResourceManager.GetString("P7674", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7675() As String
            Get
                Return ResourceManager.GetString("P7675", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7676() As String
            Get
                Return ResourceManager.GetString("P7676", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7677() As String
            Get
                Return ResourceManager.GetString("P7677", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7678() As String
            Get
                Return ResourceManager.GetString("P7678", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7679() As String
            Get
                Return ResourceManager.GetString("P7679", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P768() As String
            Get
                Return ResourceManager.GetString("P768", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7680() As String
            Get
                Return ResourceManager.GetString("P7680", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7681() As String
            Get
                Return ResourceManager.GetString("P7681", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7682() As String
            Get
                Return ResourceManager.GetString("P7682", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7683() As String
            Get
                Return ResourceManager.GetString("P7683", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7684() As String
            Get
                Return ResourceManager.GetString("P7684", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7685() As String
            Get
                Return ResourceManager.GetString("P7685", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7686() As String
            Get
                Return ResourceManager.GetString("P7686", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7687() As String
            Get
                Return ResourceManager.GetString("P7687", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7688() As String
            Get
                Return ResourceManager.GetString("P7688", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7689() As String
            Get
                Return ResourceManager.GetString("P7689", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P769() As String
            Get
                Return ResourceManager.GetString("P769", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7690() As String
            Get
                Return ResourceManager.GetString("P7690", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7691() As String
            Get
                Return ResourceManager.GetString("P7691", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7692() As String
            Get
                Return ResourceManager.GetString("P7692", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7693() As String
            Get
                Return ResourceManager.GetString("P7693", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7694() As String
            Get
                Return ResourceManager.GetString("P7694", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7695() As String
            Get
                Return ResourceManager.GetString("P7695", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7696() As String
            Get
                Return ResourceManager.GetString("P7696", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7697() As String
            Get
                Return ResourceManager.GetString("P7697", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7698() As String
            Get
                Return ResourceManager.GetString("P7698", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7699() As String
            Get
                Return ResourceManager.GetString("P7699", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P77() As String
            Get
                Return ResourceManager.GetString("P77", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P770() As String
            Get
                Return ResourceManager.GetString("P770", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7700() As String
            Get
                Return ResourceManager.GetString("P7700", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7701() As String
            Get
                Return ResourceManager.GetString("P7701", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7702() As String
            Get
                Return ResourceManager.GetString("P7702", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7703() As String
            Get
                Return ResourceManager.GetString("P7703", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7704() As String
            Get
                Return ResourceManager.GetString("P7704", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7705() As String
            Get
                Return ResourceManager.GetString("P7705", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7706() As String
            Get
                Return ResourceManager.GetString("P7706", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7707() As String
            Get
                Return ResourceManager.GetString("P7707", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7708() As String
            Get
                Return ResourceManager.GetString("P7708", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7709() As String
            Get
                Return ResourceManager.GetString("P7709", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P771() As String
            Get
                Return ResourceManager.GetString("P771", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7710() As String
            Get
                Return ResourceManager.GetString("P7710", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7711() As String
            Get
                Return ResourceManager.GetString("P7711", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7712() As String
            Get
                Return ResourceManager.GetString("P7712", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7713() As String
            Get
                Return ResourceManager.GetString("P7713", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7714() As String
            Get
                Return ResourceManager.GetString("P7714", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7715() As String
            Get
                Return ResourceManager.GetString("P7715", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7716() As String
            Get
                Return ResourceManager.GetString("P7716", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7717() As String
            Get
                Return ResourceManager.GetString("P7717", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7718() As String
            Get
                Return ResourceManager.GetString("P7718", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7719() As String
            Get
                Return ResourceManager.GetString("P7719", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P772() As String
            Get
                Return ResourceManager.GetString("P772", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7720() As String
            Get
                Return ResourceManager.GetString("P7720", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7721() As String
            Get
                Return ResourceManager.GetString("P7721", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7722() As String
            Get
                Return ResourceManager.GetString("P7722", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7723() As String
            Get
                Return ResourceManager.GetString("P7723", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7724() As String
            Get
                Return ResourceManager.GetString("P7724", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7725() As String
            Get
                Return ResourceManager.GetString("P7725", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7726() As String
            Get
                Return ResourceManager.GetString("P7726", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7727() As String
            Get
                Return ResourceManager.GetString("P7727", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7728() As String
            Get
                Return ResourceManager.GetString("P7728", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7729() As String
            Get
                Return ResourceManager.GetString("P7729", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P773() As String
            Get
                Return ResourceManager.GetString("P773", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7730() As String
            Get
                Return ResourceManager.GetString("P7730", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7731() As String
            Get
                Return ResourceManager.GetString("P7731", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7732() As String
            Get
                Return ResourceManager.GetString("P7732", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7733() As String
            Get
                Return ResourceManager.GetString("P7733", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7734() As String
            Get
                Return ResourceManager.GetString("P7734", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7735() As String
            Get
                Return ResourceManager.GetString("P7735", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7736() As String
            Get
                Return ResourceManager.GetString("P7736", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P7737() As String
            Get
                Return ResourceManager.GetString("P7737", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
